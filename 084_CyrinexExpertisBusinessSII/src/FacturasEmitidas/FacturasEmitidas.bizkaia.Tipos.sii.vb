Option Strict Off
Option Explicit On

' The bizkaia agency's contract (FacturasEmitidas) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the bizkaia sub-folder and the regional parts).
Namespace FacturasEmitidas.bizkaia

    ' siiService: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' SOAP client for the issued-invoice service. Each operation has a blocking method plus an
    ''' event-based Async pair that shares the same SOAP mapping. The XmlInclude list makes
    ''' XmlSerializer aware of these types wherever they appear as or inside the declared message
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroFactEmitidas.wsdl"),  _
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
            Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasEmitidas_bizkaia_siiService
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
        Public Function SuministroLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRFEmitidasType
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
        Public Function AnulacionLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaFEmitidasType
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
        Public Function ConsultaLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasEmitidasType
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
        Public Function ConsultaLRFactInformadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasClienteType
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
        Public Function ConsultaLRFactInformadasAgrupadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasClienteType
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

    ' SuministroLRFacturasEmitidas: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' Root body element of a submission. The anonymous type has no named schema type of its own,
    ''' and the inherited SuministroInformacion members are written before the records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRFacturasEmitidas
        Inherits SuministroInformacion

        Private registroLRFacturasEmitidasField() As LRfacturasEmitidasType

        ''' <summary>
        ''' Each array item is written as a repeated RegistroLRFacturasEmitidas element with no
        ''' wrapper around them. An array of Nothing or of length zero writes no records.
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

    ' BajaLRFacturasEmitidas: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Deletion request for issued invoices, not a reply. It is an anonymous type in the
    ''' SuministroLR.xsd namespace, so it has no schema type name. The members it inherits come from
    ''' SuministroInformacionBaja.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd", AnonymousType:=True)> _
    Public Class BajaLRFacturasEmitidas
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' No initializer, so the array stays Nothing until records are assigned. A reference
        ''' member left as Nothing is left out of the output when written.
        ''' </summary>
        Private registroLRBajaExpedidasField() As LRBajaExpedidasType

        ''' <summary>
        ''' Each record is written as a repeated RegistroLRBajaExpedidas sibling element with no
        ''' wrapper. Changing this name changes which elements are written and read.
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

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Each query class in this region adds only its own filter to the common fields of
        ''' ConsultaInformacion. The inherited elements are written first and FiltroConsulta last. A
        ''' null filter omits the FiltroConsulta element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' ConsultaLRFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Per-invoice query envelope: the inherited header plus one filter. A Nothing FiltroConsulta
    ''' is omitted from the XML.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasClienteType

        Public Property FiltroConsulta() As LRFiltroFactInformadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasClienteType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' ConsultaLRFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Grouped query envelope: the inherited header plus one grouped filter.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class ConsultaLRFactInformadasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        Private filtroConsultaField As LRFiltroFactInformadasAgrupadasClienteType

        Public Property FiltroConsulta() As LRFiltroFactInformadasAgrupadasClienteType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroFactInformadasAgrupadasClienteType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaExpedidaBajaType()

        ''' <summary>
        ''' This is a flat RespuestaLinea list, and it is Nothing when the reply has no lines.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for issued invoices. Its lines use RespuestaExpedidaType, which identifies
    ''' invoices with IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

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

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRFacturasEmitidasType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
            Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
                Get
                    Return Me.registroRespuestaConsultaLRFacturasEmitidasField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                    Me.registroRespuestaConsultaLRFacturasEmitidasField = value
                End Set
            End Property

    #End Region

        End Class

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOConsultaFactRecibidas.vb
    ''' <summary>
    ''' Base for every invoice kind in a reply. The XmlInclude list lets XmlSerializer build the
    ''' derived class named by xsi:type. A derived type missing from this list makes deserialization
    ''' throw wherever this base is the declared type. DebuggerStepThrough makes the debugger step
    ''' over these accessors, so set breakpoints in callers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Each Specified flag records whether its optional element was present. XmlSerializer sets
        ''' it True when it reads the element. When writing, it omits the element while the flag is
        ''' False, even if the value field was set.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' An array stays Nothing when its wrapper element is absent from the reply. Test for
        ''' Nothing before taking Length or looping.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' The date is kept as text and not validated. A malformed value only shows up where a
        ''' caller parses it.
        ''' </summary>
        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are kept as the reply's text, so "1210.50" arrives unchanged, with no rounding
        ''' or culture conversion. Parse before doing arithmetic.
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to its value only
        ''' by the name, which is the property name followed by Specified. Renaming one side without
        ''' the other breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Items are read only from IDFacturaAgrupada children of a FacturasAgrupadas wrapper. With
        ''' IsNullable False, a null entry is left out on writing instead of being written with
        ''' xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same layout as FacturasAgrupadas, but with IDFacturaRectificada items. Both lists share
        ''' the IDFacturaARType shape.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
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

        ''' <summary>
        ''' Only the two additional keys carry Specified flags; the main key above has none.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
        ''' The XML name contains dots, which a VB identifier cannot, so this attribute carries the
        ''' real element name. Renaming the property leaves the XML mapping unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class FacturaType

        ''' <summary>
        ''' The properties below are written in the order they are declared, and that order must
        ''' follow the schema sequence. Moving a property reorders the XML and can fail validation.
        ''' Subclass elements come after all of these, because the serializer writes base-class
        ''' members first.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' The TipoRectificativa element is written only when this flag is True, whatever
        ''' TipoRectificativa holds. Leaving the flag False drops the value without any error. When
        ''' reading, the serializer sets the flag True only if the element was present. Every
        ''' *Specified flag in these classes follows this rule, and XmlIgnore keeps the flag itself
        ''' out of the XML.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per entry.
        ''' A null array omits the wrapper entirely. An empty array still writes an empty wrapper
        ''' element, so use Nothing when there are no grouped invoices. Null entries inside the
        ''' array are skipped, because IsNullable is False.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Follows the same wrapper rules as FacturasAgrupadas, with IDFacturaRectificada as the
        ''' item element.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' FechaOperacion is likewise a plain String with no date conversion here. A null value
        ''' omits the element.
        ''' </summary>
        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Only the two additional regime keys have Specified flags.
        ''' ClaveRegimenEspecialOTrascendencia has none, so it cannot be left out by clearing a
        ''' flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are kept as String so the serializer writes the text exactly as given, and
        ''' formatting is the caller's job. For example, 1234.5D.ToString("0.00",
        ''' CultureInfo.InvariantCulture) gives "1234.50". The same format under a culture with a
        ''' comma separator gives "1234,50", and that text is sent unchanged.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' The element name contains dots, which a VB identifier cannot, so the name lives only in
        ''' the XmlElement attribute. Renaming the property leaves the XML unchanged. Editing the
        ''' attribute string changes the element that is written and the one expected when reading.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(value As String)
                Me.numRegistroAcuerdoFacturacionField = value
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
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property

    End Class

    ' RespuestaComunAltaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Each XmlInclude lets the serializer write and read the seven derived reply lists through a
    ''' member or root typed as RespuestaComunAltaType, using xsi:type. If a new Respuesta*Type
    ''' inherits this class and is not listed here, the serializer rejects it as an unexpected type
    ''' when one is met through the base type.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunAltaType

        ''' <summary>
        ''' The base members are written before any derived RespuestaLinea elements, and in their
        ''' declaration order: CSV, DatosPresentacion, Cabecera, EstadoEnvio. Reordering these
        ''' fields changes that sequence for all seven reply lists.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSii

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' CSV here belongs to the submission as a whole. Each reply line carries its own CSV as
        ''' well, so the envelope value and the line values are separate and can differ.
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

        ''' <summary>
        ''' This Cabecera element is read in the RespuestaSuministro.xsd namespace, because that is
        ''' this class's type namespace. The header's own children are read in the
        ''' SuministroInformacion.xsd namespace.
        ''' </summary>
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

    ' RespuestaConsultaLRFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasAgrupadasClienteType
        Inherits RespuestaConsultaLRFacturasAgrupadasClienteType

        Private registroRespuestaConsultaLRFactInformadasAgrupadasClienteField() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        ''' <summary>
        ''' No wrapper element is used: each record is a repeated
        ''' RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente element directly under the
        ''' response. When the response has no records this property stays Nothing, not an empty
        ''' array, so test it before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasAgrupadasCliente() As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasAgrupadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasAgrupadasClienteField = value
            End Set
        End Property
    End Class

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' XmlSerializer accepts a subclass in a member or root declared as RegistroSii only if that
    ''' subclass is listed here. An unlisted subclass makes serialization throw
    ''' InvalidOperationException. A listed one written through a RegistroSii-typed slot gets an
    ''' xsi:type attribute naming it. Every new class that inherits RegistroSii needs its own
    ''' XmlInclude line here. The class is not MustInherit, so a bare RegistroSii can be built and
    ''' serialized with only PeriodoLiquidacion in it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlInclude(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaAgenciasViajesType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Every subclass above inherits this member, and XmlSerializer writes base members before
        ''' derived ones. So PeriodoLiquidacion is the first child of each record or filter. A
        ''' Nothing value drops the element completely instead of writing an empty one.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Records are held in the derived class, while paging and the result come from
    ''' RespuestaConsultaLRFacturasClienteType.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaLRFactInformadasClienteType
        Inherits RespuestaConsultaLRFacturasClienteType

        Private registroRespuestaConsultaLRFactInformadasClienteField() As RegistroRespuestaConsultaFactInformadasClienteType

        ''' <summary>
        ''' Same flat array layout as the grouped response. Zero records leaves this property
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFactInformadasCliente")> _
        Public Property RegistroRespuestaConsultaLRFactInformadasCliente() As RegistroRespuestaConsultaFactInformadasClienteType()
            Get
                Return Me.registroRespuestaConsultaLRFactInformadasClienteField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasClienteType())
                Me.registroRespuestaConsultaLRFactInformadasClienteField = value
            End Set
        End Property
    End Class

    ' SuministroInformacionBaja: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is the outgoing withdrawal wrapper, and it holds only the header. It shares
    ''' CabeceraSiiBaja with the replies, so the header's element names and namespace must fit both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' RespuestaComunBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' Every reply subclass must be listed here. An XmlSerializer built for RespuestaComunBajaType
    ''' cannot write a subclass object that has no matching XmlInclude; it throws
    ''' InvalidOperationException. On reading, it cannot resolve that subclass's xsi:type name. A
    ''' new RespuestaLRBaja... type needs a line added here as well as its Inherits clause.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType))>  _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' This is the receipt code for the whole submission. It is separate from the CSV on each
        ''' reply line, and either one may be Nothing when its element is absent.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' XmlSerializer writes and reads these four base members before the RespuestaLinea
        ''' elements of any subclass. Moving a member into a subclass changes the element order, and
        ''' the reply schema's sequence depends on that order.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' CabeceraSiiBaja is also the header of SuministroInformacionBaja. A change to it alters
        ''' the request and the reply together.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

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

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
        Partial Public Class ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' ConsultaInformacion is the base of every query and response type in this file.
            ''' XmlSerializer can only handle a subtype passed through a ConsultaInformacion reference
            ''' if that subtype appears in the XmlInclude list above the class. It then writes the
            ''' element with an xsi:type naming the subtype. A new subclass left off the list makes
            ''' serialization through the base type throw InvalidOperationException.
            ''' </summary>
            Private cabeceraField As CabeceraConsultaSii

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property Cabecera() As CabeceraConsultaSii
                Get
                    ' A null Cabecera is left out of the XML rather than written as an empty element.
                    ' XmlSerializer writes base-class members before derived ones, so Cabecera always
                    ' comes first, ahead of any subclass fields.
                    Return Me.cabeceraField
                End Get
                Set(ByVal value As CabeceraConsultaSii)
                    ' Cabecera is declared in a class mapped to SuministroInformacion.xsd. It
                    ' therefore keeps that namespace even inside subclasses mapped to
                    ' RespuestaConsultaLR.xsd or ConsultaLR.xsd.
                    Me.cabeceraField = value
                End Set
            End Property

    #End Region

        End Class

    ' RegistroSiiImputacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType)), _
      System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType))> _
    Partial Public Class RegistroSiiImputacion

         ''' <summary>
         ''' The XmlInclude list on this class lets an instance of any of the four filter subclasses
         ''' be serialized where this type is declared, with an xsi:type naming the subclass. A new
         ''' subclass must be added to that list, or serializing it through a member or serializer
         ''' typed as this class throws.
         ''' </summary>
         Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion

         '''<remarks/>
         Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
             Get
                 Return Me.periodoImputacionField
             End Get
             Set(ByVal value As RegistroSiiImputacionPeriodoImputacion)
                 Me.periodoImputacionField = value
             End Set
         End Property
     End Class

    ' SuministroInformacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Wrapper whose only member is the header. The type lives in the SuministroInformacion.xsd
    ''' namespace, so the Cabecera element is matched in that namespace. If the namespace string
    ''' changes, the serializer skips the element as unknown instead of failing, and Cabecera stays
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacion

        ''' <summary>
        ''' No initializer, so a new or unfilled instance returns Nothing from Cabecera and callers
        ''' must check before reading the header fields.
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

    ' ConsultaInformacionCliente: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' XmlInclude registers each derived query and response class with the serializer. An instance
    ''' can then be written through a ConsultaInformacionCliente reference, tagged with xsi:type.
    ''' Serializing a subclass missing from this list through such a reference throws
    ''' InvalidOperationException. The base type is in SuministroInformacion, the queries in
    ''' ConsultaLR and the responses in RespuestaConsultaLR.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasAgrupadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(ConsultaLRFactInformadasClienteType)), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasClienteType))> _
    Public Class ConsultaInformacionCliente
        Private cabeceraField As CabeceraConsultaSiiCliente

        Public Property Cabecera() As CabeceraConsultaSiiCliente
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSiiCliente)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' LRfacturasEmitidasType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' One invoice record in a submission. Reference properties left as Nothing are left out of the
    ''' XML.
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

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Has the same shape as LRBajaRecibidasType, but identifies an issued invoice. RefExterna
        ''' is omitted when null.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' IDFactura here is IDFacturaConsulta2Type, which carries no issuer part, unlike the
    ''' received-invoice filter. The counterparty goes in Contraparte instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' FacturaModificada is written only while this flag is True. The flag is set to True on
        ''' reading when the element is present.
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
        ''' EstadoCuadre goes out only while this flag is True. It is independent of
        ''' FacturaModificadaSpecified.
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

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroFactInformadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Per-invoice customer filter. Each optional reference member left as Nothing is omitted, so
    ''' only the criteria actually set reach the service.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        Private clavePaginacionField As ClavePaginacionClienteType

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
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

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Without this flag set to True, the assigned EstadoCuadre is not serialized.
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

        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaExpedicionField = value
            End Set
        End Property

        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be a ClavePaginacionClienteType. An IDFacturaImputacionType from the supplier
        ''' filter does not fit here.
        ''' </summary>
        Public Property ClavePaginacion() As ClavePaginacionClienteType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionClienteType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroFactInformadasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' The grouped customer filter has only the client and the balance status. There are no date
    ''' ranges, invoice number or paging key, which matches the grouped response with no
    ''' IndicadorPaginacion.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasAgrupadasClienteType
        Inherits RegistroSiiImputacion

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' As with the other filters, EstadoCuadre is sent only when this flag is True.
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
    End Class

    ' RespuestaExpedidaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn issued invoice. The line's own CSV is separate from
    ''' the CSV of the submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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
        ''' This uses the same xsd:integer mapping as the other line types, so the property must
        ''' remain String.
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

        ''' <summary>
        ''' These accessors store and return values as given and do no checks. Reference members
        ''' that are Nothing are left out when the object is written back to XML.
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

    ' RespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for an issued invoice. Its members match the intra-EU line except for the
    ''' IDFactura type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaType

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

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Issued-invoice counterpart of the received-invoice record. It uses IDFacturaExpedidaType and
    ''' FacturaRespuestaExpedidaType, with the same status and mismatch types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType))> _
        Partial Public Class RespuestaConsultaLRFacturasType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' This is the shared base for the seven ledger responses listed in its XmlInclude
            ''' attributes. Each subclass adds only its record array, which is written after
            ''' PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta.
            ''' </summary>
            Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

            Private indicadorPaginacionField As IndicadorPaginacionType

            Private resultadoConsultaField As ResultadoConsultaType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
                Get
                    ' PeriodoLiquidacion is an anonymous schema type, so it is written without an
                    ' xsi:type of its own. A null value leaves the element out.
                    Return Me.periodoLiquidacionField
                End Get
                Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                    Me.periodoLiquidacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property IndicadorPaginacion() As IndicadorPaginacionType
                Get
                    Return Me.indicadorPaginacionField
                End Get
                Set(ByVal value As IndicadorPaginacionType)
                    Me.indicadorPaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ResultadoConsulta() As ResultadoConsultaType
                Get
                    Return Me.resultadoConsultaField
                End Get
                Set(ByVal value As ResultadoConsultaType)
                    Me.resultadoConsultaField = value
                End Set
            End Property

    #End Region

        End Class

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaType
         Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.FacturaRespuestaType

         ''' <summary>
         ''' Nothing writes no DatosInmueble wrapper, while an empty array writes an empty one. Each
         ''' entry is written as DetalleInmueble.
         ''' </summary>
         Private datosInmuebleField() As DatosInmuebleType

         Private importeTransmisionInmueblesSujetoAIVAField As String

         Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

         ''' <summary>
         ''' Each of the five optional enum members here is written only when its matching Specified
         ''' flag is True; assigning the enum alone leaves it out of the XML. After reading, a False
         ''' flag means the element was absent and the enum holds only its default.
         ''' </summary>
         Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

         Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

         Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

         Private variosDestinatariosField As VariosDestinatariosType

         Private variosDestinatariosFieldSpecified As Boolean

         Private cuponField As CuponType

         Private cuponFieldSpecified As Boolean

         ''' <summary>
         ''' The property name drops the periods, but the element name is
         ''' FacturaSinIdentifDestinatarioAritculo6.1.d, fixed by the attribute. Renaming the
         ''' property does not change the XML, and the attribute string must match the schema
         ''' character for character.
         ''' </summary>
         Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

         Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

         Private contraparteField As PersonaFisicaJuridicaType

         ''' <summary>
         ''' Holds the choice between a whole-invoice breakdown and a by-operation breakdown, as
         ''' described on FacturaRespuestaExpedidaTypeTipoDesglose.
         ''' </summary>
         Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

         ''' <summary>
         ''' Collections reuse FacturaARType, the same type that Pagos uses on received invoices.
         ''' </summary>
         Private cobrosField As FacturaARType

         '''<remarks/>
         <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
         Public Property DatosInmueble() As DatosInmuebleType()
             Get
                 Return Me.datosInmuebleField
             End Get
             Set(ByVal value() As DatosInmuebleType)
                 Me.datosInmuebleField = value
             End Set
         End Property

         '''<remarks/>
         Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
             Get
                 Return Me.importeTransmisionInmueblesSujetoAIVAField
             End Get
             Set(ByVal value As String)
                 Me.importeTransmisionInmueblesSujetoAIVAField = value
             End Set
         End Property

         '''<remarks/>
         Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
             Get
                 Return Me.emitidaPorTercerosODestinatarioField
             End Get
             Set(ByVal value As EmitidaPorTercerosType)
                 Me.emitidaPorTercerosODestinatarioField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
             Get
                 Return Me.emitidaPorTercerosODestinatarioFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.emitidaPorTercerosODestinatarioFieldSpecified = value
             End Set
         End Property

         '''<remarks/>
         Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
             Get
                 Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
             End Get
             Set(ByVal value As EmitidaPorTercerosType)
                 Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
             Get
                 Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
             End Set
         End Property

         '''<remarks/>
         Public Property VariosDestinatarios() As VariosDestinatariosType
             Get
                 Return Me.variosDestinatariosField
             End Get
             Set(ByVal value As VariosDestinatariosType)
                 Me.variosDestinatariosField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property VariosDestinatariosSpecified() As Boolean
             Get
                 Return Me.variosDestinatariosFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.variosDestinatariosFieldSpecified = value
             End Set
         End Property

         '''<remarks/>
         Public Property Cupon() As CuponType
             Get
                 Return Me.cuponField
             End Get
             Set(ByVal value As CuponType)
                 Me.cuponField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property CuponSpecified() As Boolean
             Get
                 Return Me.cuponFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.cuponFieldSpecified = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
         Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
             Get
                 Return Me.facturaSinIdentifDestinatarioAritculo61dField
             End Get
             Set(ByVal value As CompletaSinDestinatarioType)
                 Me.facturaSinIdentifDestinatarioAritculo61dField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
             Get
                 Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
         Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
             Get
                 Return Me.tipoDesgloseField
             End Get
             Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                 Me.tipoDesgloseField = value
             End Set
         End Property

         '''<remarks/>
         Public Property Cobros() As FacturaARType
             Get
                 Return Me.cobrosField
             End Get
             Set(ByVal value As FacturaARType)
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOSuministroFactRecibidas.W15.vb
    ''' <summary>
    ''' Invoice data as declared on the customer side. It adds the tax breakdown, accounting
    ''' registration date and Pagos to the base members. Pagos uses the same FacturaARType that the
    ''' supplier-side class exposes as Cobros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The registration date is kept as text and not validated.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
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

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOConsultaFactRecibidas.vb
    ''' <summary>
    ''' Identifies an invoice only by the issuer's series number and issue date, without naming the
    ''' issuer. It is used for the grouped and rectified invoice lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaARType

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

    ' PersonaFisicaJuridicaUnicaESType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' Name and NIF pair, reused as Cliente in both customer query replies.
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

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaRecibidaType
         Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.FacturaRespuestaType

         ''' <summary>
         ''' Members inherited from FacturaRespuestaType are written before these, and these follow
         ''' in declaration order.
         ''' </summary>
         Private desgloseFacturaField As DesgloseFacturaRecibidasType

         Private contraparteField As PersonaFisicaJuridicaType

         ''' <summary>
         ''' The accounting registration date is kept as text and never parsed here. Its format is
         ''' whatever the service sent or the caller set.
         ''' </summary>
         Private fechaRegContableField As String

         Private cuotaDeducibleField As String

         ''' <summary>
         ''' Payments reuse FacturaARType, the same type that Cobros uses on issued invoices.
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

    ' FacturaRespuestaInformadaProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturaRespuestaInformadaProveedorType.vb
    ''' <summary>
    ''' Invoice data as reported by the supplier. It adds property details, issuer and recipient
    ''' flags, coupon, breakdown type and Cobros to the base members. It is listed in the base
    ''' class's System.Xml.Serialization.XmlIncludeAttribute, which is what lets a reply carry it where the base type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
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
        ''' Entries are read from DetalleInmueble children of a DatosInmueble wrapper. The array
        ''' stays Nothing when the wrapper is absent.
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
        ''' The amount is kept as text and parsed nowhere in this class.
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
        ''' The five Specified flags in this class follow the base rule. False means the element was
        ''' absent when read, and the element is omitted when written.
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

        ''' <summary>
        ''' XmlSerializer matches element names character for character, so this text must stay
        ''' exactly as written. The property name can change without affecting the XML.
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

        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' The same FacturaARType that the customer-side class exposes as Pagos.
        ''' </summary>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOConsultaFactRecibidas.vb
    ''' <summary>
    ''' Rectified base and quotas, kept as text like the other amounts and not checked against each
    ''' other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' RespuestaLROComunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for intra-EU operations. All members except RespuestaLinea come from
    ''' RespuestaComunAltaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        Private respuestaLineaField() As RespuestaComunitariaType

        ''' <summary>
        ''' With XmlElement and no wrapper name, each line is a repeated sibling RespuestaLinea
        ''' element, not a child of a container element. The field has no initializer, so the array
        ''' is Nothing until lines are set. Check for Nothing before iterating.
        ''' </summary>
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

    ' CabeceraSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Header that carries IDVersionSii, Titular and TipoComunicacion. It is mapped to the
    ''' SuministroInformacion.xsd namespace, not the response namespace. Because of that, its child
    ''' elements are read in that namespace even when the header is nested inside a response
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

        ''' <summary>
        ''' The members are declared in the order the writer emits them. Keep IDVersionSii, Titular
        ''' and TipoComunicacion in this order so serialized output keeps following the schema
        ''' sequence.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Titular is PersonaFisicaJuridicaESType, a different type from the
        ''' PersonaFisicaJuridicaType used for Contraparte on the reply lines. The two types are not
        ''' interchangeable.
        ''' </summary>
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

    ' RespuestaLRIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for cash receipts. Its lines use RespuestaMetalicoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for insurance operations. It exists so the base class's XmlInclude can resolve it
    ''' through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        Private respuestaLineaField() As RespuestaOperacionesSegurosType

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

    ' RespuestaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for capital-goods records. It follows the same pattern as the other lists: the
    ''' base members first, then the repeated RespuestaLinea elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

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

    ' RespuestaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for travel-agency operations. It is the last of the seven types named in the base
    ''' class's XmlInclude list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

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

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This type, CabeceraSiiBaja and PersonaFisicaJuridicaESType carry the SuministroInformacion
    ''' namespace, while the reply types carry the RespuestaSuministro namespace. Child elements
    ''' take the namespace of the type that declares them, so one reply mixes both. If the namespace
    ''' string does not match the incoming XML, XmlSerializer ignores those elements without raising
    ''' an error, and the properties are left as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
        ''' The timestamp is kept as the raw text from the reply and is not parsed. Any conversion
        ''' to a date, and any handling of its format or time zone, is left to the caller.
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

    ' RespuestaLRFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Reply list for received invoices. Its lines use RespuestaRecibidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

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

    ' RespuestaConsultaLRFacturasAgrupadasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Grouped customer response. It repeats the XmlInclude for its subclass, so a serializer built
    ''' for this type can also read and write RespuestaConsultaLRFactInformadasAgrupadasClienteType.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasAgrupadasClienteType))> _
    Public Class RespuestaConsultaLRFacturasAgrupadasClienteType
        Inherits ConsultaInformacionCliente

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaFactInformadasAgrupadasClienteType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' One row of the grouped customer query reply: a customer together with a count of invoices.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' The count arrives as text and stays Nothing if the element is missing, so check and
        ''' parse it before any arithmetic.
        ''' </summary>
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

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii


        ''' <summary>
        ''' The asset is identified by IDFactura together with IdentificacionBien. Both are written
        ''' before the optional RefExterna, in declaration order.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' FechaCuadre reuses RangoFechaPresentacionType, so it takes the same range shape as
    ''' FechaPresentacion. Each of the two value filters needs its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' FacturaModificada goes out only while this flag is True. EstadoCuadre has its own
        ''' separate flag, so each filter must be switched on by itself.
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
        ''' EstadoCuadre is written only while this flag is True. Leaving it False sends no
        ''' EstadoCuadre element, even if the property was assigned.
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

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' The members declared here are written in the ConsultaLR namespace, while the inherited
    ''' PeriodoLiquidacion keeps RegistroSii's namespace. Changing either namespace moves the
    ''' elements out of the namespace the XML is matched against. Every member is optional: a
    ''' Nothing reference omits its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes RegistroModificado only while this flag is True. Assigning a value
        ''' without setting the flag leaves the element out of the XML. When the element is present
        ''' on reading, the serializer sets the flag to True. XmlIgnore keeps the flag itself from
        ''' becoming an element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii


        ''' <summary>
        ''' Carries only the counterparty. A null Contraparte writes a record with no elements of
        ''' its own, beyond whatever RegistroSii contributes.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

    End Class

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFactura is followed by an optional RefExterna. A null RefExterna omits the element,
        ''' matching minOccurs 0 in the schema comment.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' Contraparte here is PersonaFisicaJuridicaType, while the filters use
    ''' ContraparteConsultaType. One cannot be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private bienesInversionField As BienDeInversionType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property

    End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' This class has the same two members as LRFiltroOperacionesSegurosTypeClavePaginacion. It
    ''' sits in a different namespace and class, so values must be copied rather than assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The two elements are written in this order after whatever RegistroSii contributes.
        ''' Elements at this level are qualified with this class's namespace. The elements inside
        ''' FacturaRecibida are qualified with the namespace of FacturaRecibidaType, so both URIs
        ''' must stay exactly as they are.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property

    End Class

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' Cancellation records use the SuministroLR namespace, not the ConsultaLR namespace of the
    ''' filters. They carry only the invoice identifier and an optional RefExterna. A Nothing
    ''' RefExterna writes no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' AnonymousType:=True: this class exists only as the type of RegistroSii.PeriodoLiquidacion
    ''' and has no schema type name of its own. Its two children are written in the
    ''' SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class RegistroSiiPeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Ejercicio is text and is written as given. Nothing in this class checks its length or
        ''' that it holds digits.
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

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private ContraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ImporteTotal is written verbatim here too. EntidadSucedida below is omitted when null.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.ContraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.ContraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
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

    End Class

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private importeTotalField As String

        ''' <summary>
        ''' EntidadSucedida is optional: Nothing omits the element.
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

        ''' <summary>
        ''' ImporteTotal is plain text, and the serializer writes it exactly as set, with no number
        ''' formatting. For example, "1234.56" goes out unchanged. A Decimal 1234.56 turned into
        ''' text with ToString under a culture that uses a decimal comma would go out as "1234,56".
        ''' Build the string with a culture-independent format.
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

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' The paging key has the same type that LROperacionIntracomunitariaType and
    ''' LRBajaOperacionIntracomunitariaType use for IDFactura. A record's IDFactura instance can
    ''' therefore be assigned directly as ClavePaginacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' FacturaModificada is written only while this flag is True. Set the flag together with
        ''' the value. Clearing it removes the filter from the request.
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

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' This flag controls whether FacturaModificada is written. A value assigned without the
        ''' flag is silently not sent.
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

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ImporteTotal is written verbatim, like the amounts on FacturaType, so the caller must
        ''' supply the text in the format the schema comment's type expects.
        ''' </summary>
        Private importeTotalField As String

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

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' This is a query filter for cash collections. Its layout matches LRFiltroAgenciasViajesType
    ''' except for CobroModificado. Reference members left Nothing are not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' CobroModificado is written only while this flag is True, whatever value the property
        ''' holds. A read that finds the element sets the flag to True. Setting the flag without a
        ''' value writes the type's default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' A cash-collection cancellation identifies the record by counterparty alone, plus the
    ''' inherited PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Partial Public Class LRFiltroOperacionesSegurosType
            Inherits RegistroSii

    #Region "Miembros privados"

            ''' <summary>
            ''' Filter members are written in declaration order after the members inherited from
            ''' RegistroSii. That order is Contraparte, ClaveOperacion, FechaPresentacion,
            ''' OperacionModificada, ClavePaginacion.
            ''' </summary>
            Private contraparteField As ContraparteConsultaType

            Private claveOperacionField As ClaveOperacionType

            ''' <summary>
            ''' ClaveOperacion is written only while this flag is True, and the serializer sets it on
            ''' read when the element is present. Assigning ClaveOperacion without the flag sends the
            ''' filter without that criterion.
            ''' </summary>
            Private claveOperacionFieldSpecified As Boolean

            Private fechaPresentacionField As RangoFechaPresentacionType

            Private operacionModificadaField As FacturaModificadaType

            ''' <summary>
            ''' This flag gates OperacionModificada the same way. When it is False, the element is left
            ''' out regardless of the value held.
            ''' </summary>
            Private operacionModificadaFieldSpecified As Boolean

            ''' <summary>
            ''' Here ClavePaginacion is an object rather than the Double used in the responses. It is
            ''' therefore left out simply by being null and has no Specified flag.
            ''' </summary>
            Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property Contraparte() As ContraparteConsultaType
                Get
                    Return Me.contraparteField
                End Get
                Set(ByVal value As ContraparteConsultaType)
                    Me.contraparteField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClaveOperacion() As ClaveOperacionType
                Get
                    Return Me.claveOperacionField
                End Get
                Set(ByVal value As ClaveOperacionType)
                    Me.claveOperacionField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property ClaveOperacionSpecified() As Boolean
                Get
                    Return Me.claveOperacionFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.claveOperacionFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property FechaPresentacion() As RangoFechaPresentacionType
                Get
                    Return Me.fechaPresentacionField
                End Get
                Set(ByVal value As RangoFechaPresentacionType)
                    Me.fechaPresentacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property OperacionModificada() As FacturaModificadaType
                Get
                    Return Me.operacionModificadaField
                End Get
                Set(ByVal value As FacturaModificadaType)
                    Me.operacionModificadaField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property OperacionModificadaSpecified() As Boolean
                Get
                    Return Me.operacionModificadaFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.operacionModificadaFieldSpecified = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
                Get
                    Return Me.clavePaginacionField
                End Get
                Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                    Me.clavePaginacionField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaLRFacturasClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Paged customer response. IndicadorPaginacion exists only here, not on the grouped response.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
        System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFactInformadasClienteType))> _
    Public Class RespuestaConsultaLRFacturasClienteType
        Inherits ConsultaInformacionCliente

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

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

    ' RegistroRespuestaConsultaFactInformadasClienteType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' One invoice that another party reported with the company as customer. Any sub-block absent
    ''' from the reply stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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

    ' CabeceraSiiBaja: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' Both members are written in the SuministroInformacion namespace declared on this type. The
    ''' namespaces of their own types apply only inside those elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' RespuestaLRBajaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' Inherits supplies the shared header, sender data, filing data and submission status. Those
    ''' elements come before RespuestaLinea in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaOperacionesSegurosBajaType()

        ''' <summary>
        ''' The XmlElement name flattens the array. Each item is read from a repeated RespuestaLinea
        ''' element with no wrapping element around the list. Without this attribute XmlSerializer
        ''' expects a container element, and the lines would not be found. When the reply has no
        ''' RespuestaLinea elements, the property comes back as Nothing rather than as an empty
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaMetalicoBajaType()

        ''' <summary>
        ''' The line elements are flattened in the same way as the other reply lists, and the array
        ''' is Nothing when no line is present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaAgenciasViajesBajaType()

        ''' <summary>
        ''' This is a flat list of repeated RespuestaLinea elements. Check for Nothing before
        ''' looping, because a reply with no lines leaves the array unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaBienBajaType()

        ''' <summary>
        ''' The lines are read as a flat array in document order. It is Nothing when the reply
        ''' carries none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaOComunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaComunitariaBajaType()

        ''' <summary>
        ''' These are repeated RespuestaLinea siblings with no wrapper. The array order follows the
        ''' order of the elements in the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaRecibidaBajaType()

        ''' <summary>
        ''' The element name must stay RespuestaLinea for the flat list to bind.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaFRecibidasPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaRecibidaPagoType()

        ''' <summary>
        ''' The payment lines are a flat array. It is Nothing when no RespuestaLinea element is
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRAgenciasViajesType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            ''' <summary>
            ''' Travel agency records follow the same pattern: repeated elements with no wrapper, and a
            ''' null array writes none.
            ''' </summary>
            Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
            Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
                Get
                    Return Me.registroRespuestaConsultaLRAgenciasViajesField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                    Me.registroRespuestaConsultaLRAgenciasViajesField = value
                End Set
            End Property

    #End Region

        End Class

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Partial Public Class ConsultaInmueblesAdicionalesType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' The query classes from here on map to ConsultaLR.xsd. Their filter element follows the
            ''' inherited Cabecera, which stays in the SuministroInformacion.xsd namespace.
            ''' </summary>
            Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
                Get
                    Return Me.filtroConsultaInmueblesAdicionalesField
                End Get
                Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                    Me.filtroConsultaInmueblesAdicionalesField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRBienesInversionType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
            Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
                Get
                    Return Me.registroRespuestaConsultaLRBienesInversionField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaBienesType())
                    Me.registroRespuestaConsultaLRBienesInversionField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRCobrosMetalicoType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            ''' <summary>
            ''' Cash collection records are written as repeated
            ''' RegistroRespuestaConsultaLRCobrosMetalico elements after the inherited members.
            ''' </summary>
            Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
            Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
                Get
                    Return Me.registroRespuestaConsultaLRCobrosMetalicoField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                    Me.registroRespuestaConsultaLRCobrosMetalicoField = value
                End Set
            End Property

    #End Region

        End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Partial Public Class ConsultaCobrosType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            Private filtroConsultaCobrosField As LRFiltroCobrosType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property FiltroConsultaCobros() As LRFiltroCobrosType
                Get
                    Return Me.filtroConsultaCobrosField
                End Get
                Set(ByVal value As LRFiltroCobrosType)
                    Me.filtroConsultaCobrosField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Partial Public Class LRConsultaLROperacionesSegurosType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' The insurance operations query carries its filter under the element name FiltroConsulta.
            ''' The payments, collections and additional-properties queries use longer FiltroConsulta
            ''' names.
            ''' </summary>
            Private filtroConsultaField As LRFiltroOperacionesSegurosType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
                Get
                    Return Me.filtroConsultaField
                End Get
                Set(ByVal value As LRFiltroOperacionesSegurosType)
                    Me.filtroConsultaField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
        Partial Public Class RespuestaConsultaFacturaCobrosType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' Collections use the issued-invoice key type. Payments use the received-invoice type. The
            ''' two are not interchangeable, because each schema type fixes which one is valid.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaBCType

            Private indicadorPaginacionField As IndicadorPaginacionType

            Private resultadoConsultaField As ResultadoConsultaType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaExpedidaBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property IndicadorPaginacion() As IndicadorPaginacionType
                Get
                    Return Me.indicadorPaginacionField
                End Get
                Set(ByVal value As IndicadorPaginacionType)
                    Me.indicadorPaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ResultadoConsulta() As ResultadoConsultaType
                Get
                    Return Me.resultadoConsultaField
                End Get
                Set(ByVal value As ResultadoConsultaType)
                    Me.resultadoConsultaField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
        Partial Public Class RespuestaConsultaFacturaPagosType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' Members are written in declaration order after the inherited Cabecera. The order here is
            ''' IDFactura, IndicadorPaginacion, ResultadoConsulta. Reordering these fields or their
            ''' properties changes the element sequence the schema expects.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaNombreBCType

            ''' <summary>
            ''' SerializableAttribute makes binary serializers store private fields by name. Renaming a
            ''' field therefore breaks data already stored that way, even though the XML output is
            ''' unchanged.
            ''' </summary>
            Private indicadorPaginacionField As IndicadorPaginacionType

            Private resultadoConsultaField As ResultadoConsultaType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaRecibidaNombreBCType
                Get
                    ' For payments the invoice key is the received-invoice type,
                    ' IDFacturaRecibidaNombreBCType. The collections response uses
                    ' IDFacturaExpedidaBCType instead.
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaNombreBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property IndicadorPaginacion() As IndicadorPaginacionType
                Get
                    Return Me.indicadorPaginacionField
                End Get
                Set(ByVal value As IndicadorPaginacionType)
                    Me.indicadorPaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ResultadoConsulta() As ResultadoConsultaType
                Get
                    Return Me.resultadoConsultaField
                End Get
                Set(ByVal value As ResultadoConsultaType)
                    Me.resultadoConsultaField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
        Partial Public Class RespuestaConsultaInmueblesType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' Unlike the payments and collections responses, this one carries no IndicadorPaginacion.
            ''' After Cabecera, only IDFactura and ResultadoConsulta are written.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaBCType

            Private resultadoConsultaField As ResultadoConsultaType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property IDFactura() As IDFacturaExpedidaBCType
                Get
                    ' IDFacturaExpedidaBCType is the issued-invoice key. The additional-properties
                    ' subclass inherits this key and adds its record array after it.
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ResultadoConsulta() As ResultadoConsultaType
                Get
                    Return Me.resultadoConsultaField
                End Get
                Set(ByVal value As ResultadoConsultaType)
                    Me.resultadoConsultaField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRFacturasRecibidasType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
            Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
                Get
                    Return Me.registroRespuestaConsultaLRFacturasRecibidasField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                    Me.registroRespuestaConsultaLRFacturasRecibidasField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLROperacionesSegurosType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            ''' <summary>
            ''' The element name RegistroRespuestaConsultaLROperacionesSeguros comes from the attribute
            ''' on the property, not from the record type name. Renaming the property does not change
            ''' the XML, but changing the attribute does.
            ''' </summary>
            Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
            Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
                Get
                    Return Me.registroRespuestaConsultaLROperacionesSegurosField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                    Me.registroRespuestaConsultaLROperacionesSegurosField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroAgenciasViajesType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
            Inherits RespuestaConsultaLRFacturasType

    #Region "Miembros privados"

            Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
            Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
                Get
                    Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                    Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaPagosType
            Inherits RespuestaConsultaFacturaPagosType

    #Region "Miembros privados"

            ''' <summary>
            ''' XmlElementAttribute on an array writes one RegistroRespuestaConsultaPagos element per
            ''' item, with no wrapping element. A null array writes no elements at all. These elements
            ''' follow the three inherited members.
            ''' </summary>
            Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

            ''' <summary>
            ''' ClavePaginacion is a Double, so it always has a value and defaults to 0. Whether it is
            ''' written depends only on ClavePaginacionSpecified, not on the value itself.
            ''' </summary>
            Private clavePaginacionField As Double

            ''' <summary>
            ''' XmlSerializer uses this flag for the ClavePaginacion element. When the flag is False,
            ''' the element is left out on write. On read, the serializer sets the flag to True when the
            ''' element is present.
            ''' </summary>
            Private clavePaginacionFieldSpecified As Boolean

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
            Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
                Get
                    Return Me.registroRespuestaConsultaPagosField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaPagosType())
                    Me.registroRespuestaConsultaPagosField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClavePaginacion() As Double
                Get
                    Return Me.clavePaginacionField
                End Get
                Set(ByVal value As Double)
                    ' Setting the value alone emits nothing. For example, ClavePaginacion = 2 with
                    ' ClavePaginacionSpecified left False produces XML with no ClavePaginacion
                    ' element.
                    Me.clavePaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property ClavePaginacionSpecified() As Boolean
                Get
                    ' XmlIgnoreAttribute keeps this flag from becoming an element of its own. It only
                    ' controls whether ClavePaginacion is written.
                    Return Me.clavePaginacionFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.clavePaginacionFieldSpecified = value
                End Set
            End Property

    #End Region

        End Class

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Partial Public Class ConsultaPagosType
            Inherits ConsultaInformacion

    #Region "Miembros privados"

            ''' <summary>
            ''' A null filter is left out of the XML rather than sent empty.
            ''' </summary>
            Private filtroConsultaPagosField As LRFiltroPagosType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property FiltroConsultaPagos() As LRFiltroPagosType
                Get
                    Return Me.filtroConsultaPagosField
                End Get
                Set(ByVal value As LRFiltroPagosType)
                    Me.filtroConsultaPagosField = value
                End Set
            End Property

    #End Region

        End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaInmueblesAdicionalesType
            Inherits RespuestaConsultaInmueblesType

    #Region "Miembros privados"

            ''' <summary>
            ''' Each item becomes one RegistroRespuestaConsultaInmueblesAdicionales element, with no
            ''' wrapper. A null array writes none.
            ''' </summary>
            Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
            Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
                Get
                    Return Me.registroRespuestaConsultaInmueblesAdicionalesField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                    Me.registroRespuestaConsultaInmueblesAdicionalesField = value
                End Set
            End Property

    #End Region

        End Class

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaCobrosType
            Inherits RespuestaConsultaFacturaCobrosType

    #Region "Miembros privados"

            ''' <summary>
            ''' These records are written as repeated RegistroRespuestaConsultaCobros elements after the
            ''' three inherited members. They come before ClavePaginacion, following declaration order.
            ''' </summary>
            Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

            ''' <summary>
            ''' This works the same way as the payments response: a Double that defaults to 0. It is
            ''' written only while ClavePaginacionSpecified is True.
            ''' </summary>
            Private clavePaginacionField As Double

            ''' <summary>
            ''' XmlSerializer reads this flag when writing ClavePaginacion and sets it when reading one.
            ''' The value must be set together with this flag, or it is dropped from the output.
            ''' </summary>
            Private clavePaginacionFieldSpecified As Boolean

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
            Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
                Get
                    Return Me.registroRespuestaConsultaCobrosField
                End Get
                Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                    Me.registroRespuestaConsultaCobrosField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property ClavePaginacion() As Double
                Get
                    Return Me.clavePaginacionField
                End Get
                Set(ByVal value As Double)
                    Me.clavePaginacionField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property ClavePaginacionSpecified() As Boolean
                Get
                    Return Me.clavePaginacionFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.clavePaginacionFieldSpecified = value
                End Set
            End Property

    #End Region

        End Class

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' This header is sent with every query and also comes back in responses, because every
    ''' response inherits Cabecera from ConsultaInformacion.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroBienInversionType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ' RegistroSiiImputacionPeriodoImputacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiImputacionPeriodoImputacion

         ''' <summary>
         ''' The inner member reuses the name PeriodoImputacion, so the XML nests a PeriodoImputacion
         ''' inside a PeriodoImputacion. The year is plain text and is not checked here.
         ''' </summary>
         Private ejercicioImputacionField As String

         ''' <summary>
         ''' TipoPeriodoType is an enum with no Specified flag, so it is always written, and an unset
         ''' value sends the enum's default.
         ''' </summary>
         Private periodoImputacionField As TipoPeriodoType

         '''<remarks/>
         Public Property EjercicioImputacion() As String
             Get
                 Return Me.ejercicioImputacionField
             End Get
             Set(ByVal value As String)
                 Me.ejercicioImputacionField = value
             End Set
         End Property

         '''<remarks/>
         Public Property PeriodoImputacion() As TipoPeriodoType
             Get
                 Return Me.periodoImputacionField
             End Get
             Set(ByVal value As TipoPeriodoType)
                 Me.periodoImputacionField = value
             End Set
         End Property
     End Class

    ' LRFiltroFactInformadasAgrupadasProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroFactInformadasAgrupadasProveedorType
         Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.RegistroSiiImputacion

         ''' <summary>
         ''' The inherited PeriodoImputacion is written before Proveedor. A Nothing Proveedor is
         ''' omitted.
         ''' </summary>
         Private proveedorField As PersonaFisicaJuridicaUnicaESType

         Private estadoCuadreField As EstadoCuadreImputacionType

         ''' <summary>
         ''' EstadoCuadre is written only while this is True. After reading, a False value means the
         ''' element was absent.
         ''' </summary>
         Private estadoCuadreFieldSpecified As Boolean

         '''<remarks/>
         Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
             Get
                 Return Me.proveedorField
             End Get
             Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                 Me.proveedorField = value
             End Set
         End Property

         '''<remarks/>
         Public Property EstadoCuadre() As EstadoCuadreImputacionType
             Get
                 Return Me.estadoCuadreField
             End Get
             Set(ByVal value As EstadoCuadreImputacionType)
                 Me.estadoCuadreField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property EstadoCuadreSpecified() As Boolean
             Get
                 Return Me.estadoCuadreFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.estadoCuadreFieldSpecified = value
             End Set
         End Property
     End Class

    ' LRFiltroFactInformadasProveedorType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Supplier-side filter. Members inherited from RegistroSiiImputacion are serialized before the
    ''' ones declared here. The paging key is an IDFacturaImputacionType, not the
    ''' ClavePaginacionClienteType of the customer filter, so a key from one query cannot be passed
    ''' to the other.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroFactInformadasProveedorType
        Inherits RegistroSiiImputacion

        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        Private numSerieFacturaEmisorField As String

        Private estadoCuadreField As EstadoCuadreImputacionType

        Private estadoCuadreFieldSpecified As Boolean

        Private fechaExpedicionField As RangoFechaType

        Private fechaOperacionField As RangoFechaType

        Private clavePaginacionField As IDFacturaImputacionType

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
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

        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' EstadoCuadre is a value type and can never be Nothing. The serializer writes it only
        ''' while this flag is True, and sets the flag when the element is read. Assigning
        ''' EstadoCuadre without setting the flag leaves the balance filter out of the request.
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
        ''' A Nothing range leaves the FechaExpedicion element out of the request.
        ''' </summary>
        Public Property FechaExpedicion() As RangoFechaType
            Get
                Return Me.fechaExpedicionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaExpedicionField = value
            End Set
        End Property

        Public Property FechaOperacion() As RangoFechaType
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As RangoFechaType)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits the paging key, so the request carries no ClavePaginacion element.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaImputacionType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' CabeceraConsultaSiiCliente: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/ConsultaLRPorclienteGenerado.vb
    ''' <summary>
    ''' Header carried by every customer query and response through ConsultaInformacionCliente. A
    ''' TitularLRFE left as Nothing is omitted from the XML.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSiiCliente
        Private iDVersionSiiField As VersionSiiType

        Private titularLRFEField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property TitularLRFE() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularLRFEField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularLRFEField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble element per entry. Null
        ''' omits the wrapper, an empty array writes it empty, and null entries are skipped.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' This element uses the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario,
        ''' but each one has its own Specified flag. Setting one flag never writes the other
        ''' element.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' As with FacturaSimplificadaArticulos72_73, the XML name comes from the attribute string,
        ''' not the property name. It must match the schema element name character for character.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Contraparte is declared on each subclass rather than on FacturaType, so it is written
        ''' after every FacturaType element. Here it also comes after
        ''' FacturaSinIdentifDestinatarioAritculo61d and before TipoDesglose.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' TipoDesglose has no Specified flag. A null value omits the element, and a non-null
        ''' wrapper is written even when its Item is null.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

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
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(value As FacturaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

    End Class

    ' IDFacturaExpedidaType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' These members are qualified with the SuministroInformacion.xsd namespace, not the
    ''' submission's own namespace. Changing it changes the element names written inside each
    ''' record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaExpedidaType

        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Held as a string, so the serializer writes exactly the text assigned. No date formatting
        ''' or checking happens on this side.
        ''' </summary>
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

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Issued-invoice identifier used in query filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' This invoice identifier has no issuer. Only the number and the issue date are written, both
    ''' as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Partial Public Class RangoFechaPresentacionType

    #Region "Miembros privados"

            ''' <summary>
            ''' Desde and Hasta are Strings and are written verbatim, with no date conversion. The date
            ''' text format must be produced by the caller, and a null bound leaves that element out.
            ''' </summary>
            Private desdeField As String

            Private hastaField As String

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property Desde() As String
                Get
                    Return Me.desdeField
                End Get
                Set(ByVal value As String)
                    Me.desdeField = value
                End Set
            End Property

            ''' <remarks/>
            Public Property Hasta() As String
                Get
                    Return Me.hastaField
                End Get
                Set(ByVal value As String)
                    Me.hastaField = value
                End Set
            End Property

    #End Region

        End Class

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Partial Public Class ContraparteConsultaType

    #Region "Miembros privados"

            Private nombreRazonField As String

            ''' <summary>
            ''' Item is a schema choice between NIF and IDOtro, and the element name is picked from its
            ''' runtime type. A String is written as NIF and an IDOtroType as IDOtro. Any other type
            ''' makes serialization throw, and a null Item writes neither element.
            ''' </summary>
            Private itemField As Object

    #End Region

    #Region "Propiedades"

            ''' <remarks/>
            Public Property NombreRazon() As String
                Get
                    Return Me.nombreRazonField
                End Get
                Set(ByVal value As String)
                    Me.nombreRazonField = value
                End Set
            End Property

            ''' <remarks/>
            <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
             System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
            Public Property Item() As Object
                Get
                    ' On read, Item holds a String when the XML had NIF and an IDOtroType when it had
                    ' IDOtro. Callers must check the type before casting.
                    Return Me.itemField
                End Get
                Set(ByVal value As Object)
                    Me.itemField = value
                End Set
            End Property

    #End Region

        End Class

    ' RangoFechaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaType

         ''' <summary>
         ''' Both bounds are plain text. Nothing here parses them or checks that Desde is not after
         ''' Hasta.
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

    ' ClavePaginacionClienteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionClienteType

         ''' <summary>
         ''' Every member of this paging key is optional, and any left as Nothing is omitted. The
         ''' series number and issue date are plain text passed verbatim.
         ''' </summary>
         Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura

         Private numSerieFacturaEmisorField As String

         Private fechaExpedicionFacturaEmisorField As String

         Private clienteField As PersonaFisicaJuridicaUnicaESType

         '''<remarks/>
         Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
             Get
                 Return Me.iDEmisorFacturaField
             End Get
             Set(ByVal value As ClavePaginacionClienteTypeIDEmisorFactura)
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
         Public Property FechaExpedicionFacturaEmisor() As String
             Get
                 Return Me.fechaExpedicionFacturaEmisorField
             End Get
             Set(ByVal value As String)
                 Me.fechaExpedicionFacturaEmisorField = value
             End Set
         End Property

         '''<remarks/>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoRegistroType

        Correcto

        AceptadoConErrores

        Incorrecto

        ' Read back from tbSIIControlEnvioLinea.EstadoRegistro by IntegracionExpertis: a line the
        ' agency accepted, and a line left without a state (CInt(True) = -1).
        <System.Xml.Serialization.XmlIgnore()> Aceptado = Correcto
        <System.Xml.Serialization.XmlIgnore()> Cancelado = -1
        End Enum

    ' RegistroDuplicadoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Duplicate details that a reply line can carry. The type is declared in the
    ''' SuministroInformacion.xsd namespace, so its child elements are read there, not in the
    ''' response namespace of the line that holds it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' The status here is EstadoRegistroSIIType, a different type from the EstadoRegistroType
        ''' on the reply lines. A line's status cannot be copied into this member, or back, without
        ''' a conversion.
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
        ''' Like the line-level error code, this is an xs:integer kept as a String, so no numeric
        ''' parsing or overflow happens when it is read.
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

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Registration and match status of an issued or received invoice as reported in a query
    ''' response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Filing data attached to every record type in this file. The submitter identifier, timestamp
    ''' and CSV are kept as plain text, with no validation or conversion in this class.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPresentacion2Type
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Private cSVField As String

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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BizkaiaFE.S76.ConsultaLR.vb
        ''' <remarks/>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

    #Region "Miembros privados"

            ''' <summary>
            ''' Ejercicio is a String, so the serializer writes it exactly as given, with no numeric
            ''' conversion or padding. Any required format must be applied before assignment.
            ''' </summary>
            Private ejercicioField As String

            ''' <summary>
            ''' Periodo has no Specified companion, so its presence cannot be toggled the way the
            ''' ClavePaginacion and ClaveOperacion fields can.
            ''' </summary>
            Private periodoField As TipoPeriodoType

    #End Region

    #Region "Propiedades"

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

    #End Region

        End Class

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTORespuestaConsultaVN23PrimerSemestre2017.W18.vb
    ''' <summary>
    ''' One entry of DatosInmueble: its location key and ReferenciaCatastral. The reference is kept
    ''' as text and not checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class PersonaFisicaJuridicaType

         ''' <summary>
         ''' NombreRazon and NIFRepresentante are written before the identifier chosen through Item.
         ''' </summary>
         Private nombreRazonField As String

         Private nIFRepresentanteField As String

         ''' <summary>
         ''' Holds either a String, written as NIF, or an IDOtroType, written as IDOtro. The runtime
         ''' type decides the element name, and any other type makes serialization throw. A string is
         ''' always written as NIF, so any other identifier must be wrapped in IDOtroType.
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
         Public Property NIFRepresentante() As String
             Get
                 Return Me.nIFRepresentanteField
             End Get
             Set(ByVal value As String)
                 Me.nIFRepresentanteField = value
             End Set
         End Property

         '''<remarks/>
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

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

         ''' <summary>
         ''' TipoSinDesgloseType maps to DesgloseFactura and TipoConDesgloseType to
         ''' DesgloseTipoOperacion. Other types throw when serialized, and Nothing writes neither
         ''' element. Readers must check the runtime type before casting.
         ''' </summary>
         Private itemField As Object

         '''<remarks/>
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

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DesgloseFacturaRecibidasType.vb
    ''' <summary>
    ''' Tax breakdown of a received invoice, split into two lists. Both wrap items named DetalleIVA,
    ''' but the wrapper element decides which list an item lands in. Each list stays Nothing when
    ''' its wrapper is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

         ''' <summary>
         ''' Holds either a TipoSinDesgloseType, written as DesgloseFactura, or a
         ''' TipoConDesgloseType, written as DesgloseTipoOperacion. The serializer picks the element
         ''' name from the runtime type of the value. Any other type makes serialization throw, and
         ''' Nothing writes neither element.
         ''' </summary>
         Private itemField As Object

         '''<remarks/>
         <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
          System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
         Public Property Item() As Object
             Get
                 ' After deserialization only the type of the value shows which breakdown arrived,
                 ' so callers must test it with TypeOf before casting.
                 Return Me.itemField
             End Get
             Set(ByVal value As Object)
                 Me.itemField = value
             End Set
         End Property
     End Class

    ' RespuestaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for an intra-EU invoice. It identifies the invoice by IDFactura plus
    ''' RefExterna and carries the line's own status, error, CSV and duplicate data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaType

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

        ''' <summary>
        ''' The schema types this element as xs:integer, but the value is kept as a String. No
        ''' number is parsed here, so a large code cannot overflow. Switching the property to a
        ''' numeric type would add parsing and range limits this class does not have today.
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
        ''' Set only when the reply reports a duplicate. When the element is absent the property
        ''' stays Nothing, so test for Nothing before reading its fields.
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

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' XmlSerializer writes these elements in declaration order, so NombreRazon comes first and NIF
    ''' last. Reordering the properties changes the XML that is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for a cash receipt. It has no invoice identifier or RefExterna; the line is
    ''' identified by PeriodoLiquidacion and Contraparte. It also has no ClaveOperacion, unlike the
    ''' insurance line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoType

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

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for insurance operations. It has no IDFactura or RefExterna; the line is
    ''' identified by PeriodoLiquidacion, Contraparte and ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosType

        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Contraparte is PersonaFisicaJuridicaType, unlike the header's Titular, which is
        ''' PersonaFisicaJuridicaESType.
        ''' </summary>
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

    ' RespuestaBienType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for a capital-goods record. Unlike the invoice lines, it also carries
    ''' PeriodoLiquidacion and IdentificacionBien next to the invoice identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

        ''' <summary>
        ''' The declared order is PeriodoLiquidacion, IDFactura, IdentificacionBien, RefExterna,
        ''' then the status fields. Writing follows this order, so keep it as declared.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' IDFactura reuses IDFacturaComunitariaType, the same identifier type as the intra-EU
        ''' lines, not a capital-goods-specific type.
        ''' </summary>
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

        ''' <summary>
        ''' Kept as free text. Nothing in this class checks its content or length.
        ''' </summary>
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

    ' RespuestaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for travel-agency operations. It has the same shape as the cash line:
    ''' PeriodoLiquidacion and Contraparte, then the status fields, with no invoice identifier.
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

    ' RespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' One reply line for a received invoice. IDFactura is IDFacturaRecibidaType, so an
    ''' issued-invoice identifier cannot be assigned here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaType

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

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Issuer, serial number and issue date identifying a community invoice. The date is text and
    ''' is sent exactly as set, with no format check on this side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Received-invoice identifier used in payment query filters. Its issuer carries a name as well
    ''' as the NIF-or-IDOtro choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

        ''' <summary>
        ''' The date is a String, so the serializer applies no date conversion. The caller must
        ''' build the text in the format the message expects. Nothing here validates it.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Detail of an intra-community operation. Properties serialize in declaration order, and that
    ''' order has to follow the element sequence of SuministroInformacion.xsd.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Capital-goods data. Every member is text, including the prorrata and the regularization
    ''' figures, so no numeric formatting or range check is applied on this side. Members left
    ''' Nothing are omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Identifies a received invoice. Unlike the community and BC-name identifiers, its issuer
    ''' carries no NombreRazon.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class FacturaRecibidaType
        Inherits FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' This Contraparte is written after DesgloseFactura and after all inherited FacturaType
        ''' elements, not next to the other party data in the base class.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' FechaRegContable is held as a String, so the date goes out exactly as set. No DateTime
        ''' conversion or culture handling happens in this class.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' CuotaDeducible is written verbatim, like ImporteTotal, so its decimal separator and
        ''' number of decimals depend on how the caller formats it.
        ''' </summary>
        Private cuotaDeducibleField As String

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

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
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

    End Class

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' This paging key repeats the invoice fields of IDFacturaConsulta1Type and adds
    ''' IdentificacionBien. It is a separate class in the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

        ''' <summary>
        ''' This is text written as set, like the other issue dates. Keep it identical to the value
        ''' from the record being paged past.
        ''' </summary>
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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' This paging key holds only the counterparty. Any other identifying data cannot go in it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    ''' <summary>
    ''' AnonymousType:=True means this class has no schema type name. It can only appear as the
    ''' declared type of a member, never through xsi:type. Its children are written in the
    ''' ConsultaLR namespace. The two members hold the same data as
    ''' LRBajaRegistroLROperacionesSegurosType, but the classes are distinct and not assignable to
    ''' each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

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

    ' IDFacturaImputacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOFacturas.RA.vb
    ''' <summary>
    ''' Full invoice key: the issuer plus the issuer's series number and issue date. Unlike
    ''' IDFacturaARType it names the issuer, so two issuers using the same series number stay
    ''' distinct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaImputacionType

        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionTypeIDEmisorFactura)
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

        ''' <summary>
        ''' The issue date is text. Comparing two keys as strings only works when both sides use the
        ''' same format.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ' EstadoFacturaImputacionType: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' Status block in a customer query reply. Both members may be missing from a reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFacturaImputacionType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The timestamp is kept as received; nothing here parses or validates it.
        ''' </summary>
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
        ''' EstadoCuadre is an enum and can never be Nothing. XmlSerializer writes it only while
        ''' this flag is True, and sets the flag when a reply contains the element. A False flag is
        ''' the only way to tell an absent value from the enum's default member.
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

    ' RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion.vb
    ''' <summary>
    ''' Settlement period of a row, declared inline in the schema. Ejercicio is kept as text and is
    ''' neither parsed nor range-checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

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

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' PeriodoLiquidacion comes first, matching the start of the sequence in the schema
        ''' comment. The declaration order of the properties below must keep following that
        ''' sequence.
        ''' </summary>
        Private PeriodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' EstadoRegistro has no Specified flag, consistent with the schema comment listing it
        ''' without minOccurs 0.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' DataType integer keeps the element typed as xs:integer. That type has no size limit, so
        ''' the code is held as a String rather than an Integer. A null value omits the element.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV, like the two error fields, stays Nothing when the response leaves the element out.
        ''' A null value is not written on output.
        ''' </summary>
        Private cSVField As String

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.PeriodoLiquidacionField
            End Get
            Set(value As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion)
                Me.PeriodoLiquidacionField = value
            End Set
        End Property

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
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = value
            End Set
        End Property

    End Class

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn cash record. It is identified by period and
    ''' counterparty, not by an invoice id.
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
        ''' This follows the same xsd:integer-as-String rule as the other reply lines, so the
        ''' property must stay a String.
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
    End Class

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn travel agency record. Like every class here, it needs
    ''' a public parameterless constructor for XmlSerializer, so adding a constructor with
    ''' parameters requires keeping an empty one too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' This is the anonymous period type of this line only, and it is distinct from the other
        ''' PeriodoLiquidacion classes.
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
        ''' DataType integer maps to xsd:integer, which has no size limit, and XmlSerializer accepts
        ''' it only on a String property. Changing the property to Integer while keeping this
        ''' DataType makes the serializer constructor throw. Dropping the DataType removes the
        ''' integer mapping. A String also keeps values beyond Int32, such as 3000000000 against a
        ''' maximum of 2147483647.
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
    End Class

    ' RespuestaBienBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn investment asset record. It reuses
    ''' IDFacturaComunitariaType for its invoice id and adds a period and an asset identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienBajaType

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
        ''' This uses the xsd:integer mapping, so the property type must remain String.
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
    End Class

    ' RespuestaComunitariaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn intra-community record. It is keyed by
    ''' IDFacturaComunitariaType together with RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaBajaType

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
        ''' The xsd:integer code is held as a String. Compare it as text or parse it with a wide
        ''' enough type.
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
    End Class

    ' RespuestaRecibidaBajaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is one reply line for a withdrawn received invoice. Its id type,
    ''' IDFacturaRecibidaNombreBCType, is also used by the payment lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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
        ''' The error code stays a String because of DataType integer. It is Nothing when the line
        ''' has no error element.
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
    End Class

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' Unlike the other line types, a payment line has no CSV and no RefExterna. The only receipt
    ''' code available for it is the CSV on the base submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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
        ''' The xsd:integer code is held as a String. It is the only failure detail on a payment
        ''' line apart from the description.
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
    End Class

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        ''' <summary>
        ''' Travel agency data reuses RespuestaCobrosMetalicoType, the same shape used for cash
        ''' receipts. Any change to that type changes both records.
        ''' </summary>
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

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Filter for additional-property queries. It holds only the invoice identifier, and its issuer
    ''' can be given only by NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Same shape as the intra-community record, with BienDeInversionType in place of the operation
    ''' details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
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

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.2.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Filter for the collections of one issued invoice, carried by
    ''' ConsultaCobrosType.FiltroConsultaCobros. DebuggerStepThrough makes the debugger step over
    ''' these accessors, so set breakpoints in calling code instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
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

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' One received-invoice record. Only this record and the issued-invoice record use
    ''' EstadoFacturaType with match status, and only they carry DatosDescuadreContraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Only insurance, travel agency and cash receipt records carry an EstadoFactura2Type
        ''' status. Payment, collection and additional property records have no status element.
        ''' </summary>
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

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/RespuestaConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' One record of an intra-community query response. It is keyed by IDFacturaComunitariaType,
    ''' whose issuer can carry a name as well as an NIF or an IDOtro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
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

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Payment record in the query response. The record type is in the RespuestaConsultaLR
    ''' namespace, but DatosPagoCobroType and DatosPresentacion2Type are in SuministroInformacion,
    ''' so one response mixes two XML namespaces. The serializer matches elements by both name and
    ''' namespace. An element it does not recognise is skipped without error, and the property stays
    ''' Nothing.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaPagosType
        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Typed as DatosPagoCobroType, the same type as DatosCobro in
        ''' RegistroRespuestaConsultaCobrosType.
        ''' </summary>
        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosPagoField = value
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
    End Class

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/ConsultaLR.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Filter for payment queries on a received invoice, with an optional pagination key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        Private datosInmueblesAdicionalesField As DatosInmuebleType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosInmueblesAdicionales() As DatosInmuebleType
            Get
                Return Me.datosInmueblesAdicionalesField
            End Get
            Set(ByVal value As DatosInmuebleType)
                Me.datosInmueblesAdicionalesField = value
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
    End Class

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosType
        Private datosCobroField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

        Public Property DatosCobro() As DatosPagoCobroType
            Get
                Return Me.datosCobroField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosCobroField = value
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
    End Class

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidas.vb
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' The serializer picks the element name from the runtime type of Item. A
        ''' TipoConDesgloseType is written as DesgloseTipoOperacion and a TipoSinDesgloseType as
        ''' DesgloseFactura. Assigning any other type makes serialization fail with an
        ''' InvalidOperationException. When reading, the element name decides which of the two types
        ''' is created. A null Item leaves TipoDesglose with no child element.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 226_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    ''' <summary>
    ''' Anonymous inline content of IDEmisorFactura. Its only member is NIF, written as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Here the issuer can be given only by NIF. There is no IDOtro choice, so a foreign identifier
    ''' cannot be expressed in this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDOtroType

         ''' <summary>
         ''' Unless CodigoPaisSpecified is True the country code is not written, even if assigned.
         ''' After reading, a False flag means the code was absent and CodigoPais holds only the enum
         ''' default.
         ''' </summary>
         Private codigoPaisField As CountryType2

         Private codigoPaisFieldSpecified As Boolean

         ''' <summary>
         ''' IDType has no Specified flag, so as an enum it is always written. Leaving it unset sends
         ''' the enum's default value.
         ''' </summary>
         Private iDTypeField As PersonaFisicaJuridicaIDTypeType

         Private idField As String

         '''<remarks/>
         Public Property CodigoPais() As CountryType2
             Get
                 Return Me.codigoPaisField
             End Get
             Set(ByVal value As CountryType2)
                 Me.codigoPaisField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property CodigoPaisSpecified() As Boolean
             Get
                 Return Me.codigoPaisFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.codigoPaisFieldSpecified = value
             End Set
         End Property

         '''<remarks/>
         Public Property IDType() As PersonaFisicaJuridicaIDTypeType
             Get
                 Return Me.iDTypeField
             End Get
             Set(ByVal value As PersonaFisicaJuridicaIDTypeType)
                 Me.iDTypeField = value
             End Set
         End Property

         '''<remarks/>
         Public Property ID() As String
             Get
                 Return Me.idField
             End Get
             Set(ByVal value As String)
                 Me.idField = value
             End Set
         End Property
     End Class

    ' ClavePaginacionClienteTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura

         Private nombreRazonField As String

         Private nIFField As String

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
         Public Property NIF() As String
             Get
                 Return Me.nIFField
             End Get
             Set(ByVal value As String)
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="EstadoRegistroSIIType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum EstadoRegistroSIIType1

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class TipoConDesgloseType

         ''' <summary>
         ''' Services and deliveries use different shapes. PrestacionServicios goes through the
         ''' Prestacion types, whose IVA lines have no surcharge members, while Entrega reuses
         ''' TipoSinDesgloseType with the full line type. Either one left as Nothing is omitted.
         ''' </summary>
         Private prestacionServiciosField As TipoSinDesglosePrestacionType

         Private entregaField As TipoSinDesgloseType

         '''<remarks/>
         Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
             Get
                 Return Me.prestacionServiciosField
             End Get
             Set(ByVal value As TipoSinDesglosePrestacionType)
                 Me.prestacionServiciosField = value
             End Set
         End Property

         '''<remarks/>
         Public Property Entrega() As TipoSinDesgloseType
             Get
                 Return Me.entregaField
             End Get
             Set(ByVal value As TipoSinDesgloseType)
                 Me.entregaField = value
             End Set
         End Property
     End Class

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesgloseType

         ''' <summary>
         ''' Sujeta and NoSujeta are independent members: either, both or neither may be set. Each
         ''' one left as Nothing is omitted from the output, and nothing here checks which
         ''' combinations the schema allows.
         ''' </summary>
         Private sujetaField As SujetaType

         Private noSujetaField As NoSujetaType

         '''<remarks/>
         Public Property Sujeta() As SujetaType
             Get
                 Return Me.sujetaField
             End Get
             Set(ByVal value As SujetaType)
                 Me.sujetaField = value
             End Set
         End Property

         '''<remarks/>
         Public Property NoSujeta() As NoSujetaType
             Get
                 Return Me.noSujetaField
             End Get
             Set(ByVal value As NoSujetaType)
                 Me.noSujetaField = value
             End Set
         End Property
     End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DetalleIVARecibidaType.vb
    ''' <summary>
    ''' One line of the DesgloseIVA list. It adds the REAGYP compensation percentage and amount to
    ''' the fields that DetalleIVARecibida2Type also has.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleIVARecibidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Like the other strings, it stays Nothing when the reply leaves the element out, so test
        ''' before use.
        ''' </summary>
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

        ''' <summary>
        ''' Amounts are the reply's text exactly. Nothing recomputes CuotaSoportada from
        ''' BaseImponible and TipoImpositivo, so a mismatch passes through unnoticed.
        ''' </summary>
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

        ''' <summary>
        ''' Percentage and amount are stored independently, and neither is derived from the other
        ''' here.
        ''' </summary>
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

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/DTOSuministroFactRecibidasBasico.W15.vb
    ''' <summary>
    ''' One line of the InversionSujetoPasivo list. It has the first five fields of
    ''' DetalleIVARecibidaType but none of its REAGYP fields, and the two classes are unrelated. A
    ''' line from one list cannot be assigned into the other directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        ''' <summary>
        ''' Rate, base and quota are separate strings. A base of "100.00" at rate "21" arrives with
        ''' whatever quota the reply gives, for example "21.00", and nothing here checks that the
        ''' three agree.
        ''' </summary>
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

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Anonymous type bound to the PeriodoLiquidacion element of RespuestaMetalicoType. It has the
    ''' same members as the other period classes but is a distinct type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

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

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Anonymous type bound to the PeriodoLiquidacion element of RespuestaOperacionesSegurosType.
    ''' It is not interchangeable with the identically shaped period classes of the other line
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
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

    ' RespuestaBienTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Anonymous type: it maps to the inline PeriodoLiquidacion element of RespuestaBienType and
    ''' has no schema type name of its own. The other three PeriodoLiquidacion classes have the same
    ''' members but are separate classes, and a value cannot be assigned across them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is kept as a String, so the year is passed through exactly as read and is not
        ''' checked as a number here.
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

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/BERespuestaComun.vb
    ''' <summary>
    ''' Anonymous type bound to the PeriodoLiquidacion element of RespuestaAgenciasViajesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' AnonymousType maps this class to an unnamed type declared inline under the IDEmisorFactura
    ''' element. It has no schema type name of its own and is only valid in that position.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' Item is a choice between two elements. XmlSerializer picks the element name from the
        ''' runtime type: a String is written as NIF and an IDOtroType as IDOtro. Any other type
        ''' throws at serialization, including a number meant as a NIF, which must be converted to
        ''' String first. Nothing writes neither element. After reading, the runtime type of Item
        ''' tells which of the two arrived.
        ''' </summary>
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

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/araba/SuministroInformacion.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Anonymous inline type holding only the NIF-or-IDOtro choice, with no name element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/Modelo.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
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
        ''' This is the same NIF/IDOtro choice as IDFacturaConsulta1TypeIDEmisorFactura.Item.
        ''' Listing the attributes in the other order does not change the mapping. The two issuer
        ''' classes are separate types, so an instance of one cannot be assigned where the other is
        ''' expected. Copy NombreRazon and Item across instead.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaImputacionTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/IDFacturaImputacionTypeIDEmisorFactura.vb
    ''' <summary>
    ''' Anonymous type, because the schema declares the issuer inline. It has the same two fields as
    ''' PersonaFisicaJuridicaUnicaESType, but the classes are unrelated, so values must be copied
    ''' field by field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaImputacionTypeIDEmisorFactura

        Private nombreRazonField As String

        Private nIFField As String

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

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' AnonymousType maps an inline complex type that is declared inside its parent element. The
    ''' class name never appears in the XML. Each parent has its own copy with the same two members,
    ''' so editing one copy does not change the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text, so leading zeros and the exact form in the reply are
        ''' preserved. Any numeric check is left to the caller.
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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is an anonymous type for the cash line's period. It is separate from the other copies
    ''' even though its shape is the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is an anonymous type for the travel agency line's period. Changes to the other
    ''' PeriodoLiquidacion copies do not carry over to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/SuministroRespuestasBaja.vb
    ''' <summary>
    ''' This is an anonymous type for the investment asset line's period. It is separate from the
    ''' other copies even though its shape is the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Record status shared by three record types, so an edit here reaches all of them. All members
    ''' are reference types, so each one that is Nothing is left out of the XML rather than written
    ''' empty.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFactura2Type
        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType1

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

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
        ''' DataType integer makes the element an xs:integer on the wire while the value stays a
        ''' String here. A code of any length is therefore held as text, with no numeric conversion
        ''' or overflow in this class.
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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Counterparty, total and successor entity, shared by cash receipt and travel agency records.
    ''' Unlike RespuestaOperacionesSegurosType1 it has no ClaveOperacion.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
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

    ' RespuestaOperacionesSegurosType1: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' TypeName maps this class to the schema type RespuestaOperacionesSegurosType. The 1 suffix
    ''' exists only on the .NET name, so renaming the class does not change the XML. Removing
    ''' TypeName would make the XML type name follow the class name.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaOperacionesSegurosType1
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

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
                ' ImporteTotal is text, so totals are not summed or compared here. Any arithmetic
                ' needs an explicit, culture-aware parse.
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Intra-community detail holds only the counterparty and the operation data. Filing data and
    ''' status are not held at this level.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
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

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/RespuestasPorClienteGenerado.vb
    ''' <summary>
    ''' Payment and collection records both use this type, so one edit here reaches both. Every
    ''' member is a String. Dates and amounts pass through with no parsing, rounding or culture
    ''' conversion, and the caller is responsible for their format. A member left as Nothing is
    ''' omitted from the XML.
    ''' </summary>
    <System.Serializable(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DatosPagoCobroType
        Private fechaField As String

        Private importeField As String

        Private medioField As MedioPagoType

        Private cuenta_O_MedioField As String

        Public Property Fecha() As String
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As String)
                Me.fechaField = value
            End Set
        End Property

        Public Property Importe() As String
            Get
                Return Me.importeField
            End Get
            Set(ByVal value As String)
                Me.importeField = value
            End Set
        End Property

        Public Property Medio() As MedioPagoType
            Get
                Return Me.medioField
            End Get
            Set(ByVal value As MedioPagoType)
                Me.medioField = value
            End Set
        End Property

        Public Property Cuenta_O_Medio() As String
            Get
                Return Me.cuenta_O_MedioField
            End Get
            Set(ByVal value As String)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesglosePrestacionType

         ''' <summary>
         ''' Same layout as TipoSinDesgloseType, but the subject part is SujetaPrestacionType, so
         ''' services lines cannot carry the surcharge members.
         ''' </summary>
         Private sujetaField As SujetaPrestacionType

         Private noSujetaField As NoSujetaType

         '''<remarks/>
         Public Property Sujeta() As SujetaPrestacionType
             Get
                 Return Me.sujetaField
             End Get
             Set(ByVal value As SujetaPrestacionType)
                 Me.sujetaField = value
             End Set
         End Property

         '''<remarks/>
         Public Property NoSujeta() As NoSujetaType
             Get
                 Return Me.noSujetaField
             End Get
             Set(ByVal value As NoSujetaType)
                 Me.noSujetaField = value
             End Set
         End Property
     End Class

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class NoSujetaType

         ''' <summary>
         ''' Both amounts are optional text, and a Nothing value writes no element.
         ''' </summary>
         Private importePorArticulos7_14_OtrosField As String

         Private importeTAIReglasLocalizacionField As String

         '''<remarks/>
         Public Property ImportePorArticulos7_14_Otros() As String
             Get
                 Return Me.importePorArticulos7_14_OtrosField
             End Get
             Set(ByVal value As String)
                 Me.importePorArticulos7_14_OtrosField = value
             End Set
         End Property

         '''<remarks/>
         Public Property ImporteTAIReglasLocalizacion() As String
             Get
                 Return Me.importeTAIReglasLocalizacionField
             End Get
             Set(ByVal value As String)
                 Me.importeTAIReglasLocalizacionField = value
             End Set
         End Property
     End Class

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaType

         ''' <summary>
         ''' A Nothing array omits the Exenta wrapper entirely, while an empty array still writes an
         ''' empty Exenta element. Each entry is written as a DetalleExenta child.
         ''' </summary>
         Private exentaField() As DetalleExentaType

         Private noExentaField As SujetaTypeNoExenta

         '''<remarks/>
         <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
         Public Property Exenta() As DetalleExentaType()
             Get
                 ' Returns the stored array itself, not a copy, so changing its items changes this
                 ' instance.
                 Return Me.exentaField
             End Get
             Set(ByVal value() As DetalleExentaType)
                 Me.exentaField = value
             End Set
         End Property

         '''<remarks/>
         Public Property NoExenta() As SujetaTypeNoExenta
             Get
                 Return Me.noExentaField
             End Get
             Set(ByVal value As SujetaTypeNoExenta)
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionType

         ''' <summary>
         ''' Exempt lines share DetalleExentaType with deliveries. The same rule applies to the
         ''' wrapper: Nothing omits Exenta, and an empty array writes it empty.
         ''' </summary>
         Private exentaField() As DetalleExentaType

         Private noExentaField As SujetaPrestacionTypeNoExenta

         '''<remarks/>
         <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
         Public Property Exenta() As DetalleExentaType()
             Get
                 Return Me.exentaField
             End Get
             Set(ByVal value() As DetalleExentaType)
                 Me.exentaField = value
             End Set
         End Property

         '''<remarks/>
         Public Property NoExenta() As SujetaPrestacionTypeNoExenta
             Get
                 Return Me.noExentaField
             End Get
             Set(ByVal value As SujetaPrestacionTypeNoExenta)
                 Me.noExentaField = value
             End Set
         End Property
     End Class

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaTypeNoExenta

         ''' <summary>
         ''' Elements are written in member declaration order, so TipoNoExenta comes before
         ''' DesgloseIVA. Reordering these members changes the element order in the output.
         ''' </summary>
         Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

         ''' <summary>
         ''' Each line is written as a DetalleIVA child inside DesgloseIVA. Unlike the services
         ''' variant, this line type also carries the equivalence surcharge members.
         ''' </summary>
         Private desgloseIVAField() As DetalleIVAEmitidaType

         '''<remarks/>
         Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
             Get
                 Return Me.tipoNoExentaField
             End Get
             Set(ByVal value As TipoOperacionSujetaNoExentaType)
                 Me.tipoNoExentaField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
         Public Property DesgloseIVA() As DetalleIVAEmitidaType()
             Get
                 Return Me.desgloseIVAField
             End Get
             Set(ByVal value() As DetalleIVAEmitidaType)
                 Me.desgloseIVAField = value
             End Set
         End Property
     End Class

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleExentaType

         ''' <summary>
         ''' CausaExencion is an enum, a value type, so it always holds some value even when the XML
         ''' had no such element. Only the companion flag tells whether the element was present.
         ''' </summary>
         Private causaExencionField As CausaExencionType

         ''' <summary>
         ''' While this is False the serializer writes no CausaExencion element, whatever
         ''' CausaExencion holds, so setting CausaExencion alone is not enough. After reading, it is
         ''' True only if the element appeared.
         ''' </summary>
         Private causaExencionFieldSpecified As Boolean

         ''' <summary>
         ''' Amounts are kept as text and written verbatim, with no parsing, rounding or format check
         ''' here. The caller must format them the way the schema expects, because the output of
         ''' culture-dependent number formatting reaches the service unchanged.
         ''' </summary>
         Private baseImponibleField As String

         '''<remarks/>
         Public Property CausaExencion() As CausaExencionType
             Get
                 Return Me.causaExencionField
             End Get
             Set(ByVal value As CausaExencionType)
                 Me.causaExencionField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property CausaExencionSpecified() As Boolean
             Get
                 Return Me.causaExencionFieldSpecified
             End Get
             Set(ByVal value As Boolean)
                 Me.causaExencionFieldSpecified = value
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
     End Class

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionTypeNoExenta

         Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

         ''' <summary>
         ''' Uses DetalleIVAEmitidaPrestacionType, which has only the rate, the base and the
         ''' repercussed quota.
         ''' </summary>
         Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

         '''<remarks/>
         Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
             Get
                 Return Me.tipoNoExentaField
             End Get
             Set(ByVal value As TipoOperacionSujetaNoExentaType)
                 Me.tipoNoExentaField = value
             End Set
         End Property

         '''<remarks/>
         <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
         Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
             Get
                 Return Me.desgloseIVAField
             End Get
             Set(ByVal value() As DetalleIVAEmitidaPrestacionType)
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Enum TipoOperacionSujetaNoExentaType

        S1 = 0

        S2 = 1

        S3 = 2
    End Enum

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaType

         ''' <summary>
         ''' Every value here is free text sent as is. Nothing ties CuotaRepercutida to BaseImponible
         ''' and TipoImpositivo, so a caller that computes the quota must round it before storing it:
         ''' base "250.00" at rate "21" gives quota "52.50".
         ''' </summary>
         Private tipoImpositivoField As String

         Private baseImponibleField As String

         Private cuotaRepercutidaField As String

         ''' <summary>
         ''' Both surcharge members are omitted from the output when left as Nothing, so lines
         ''' without equivalence surcharge simply leave them unset.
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
         Public Property CuotaRepercutida() As String
             Get
                 Return Me.cuotaRepercutidaField
             End Get
             Set(ByVal value As String)
                 Me.cuotaRepercutidaField = value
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

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/FacturasEmitidas.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/FacturasEmitidas/bizkaia/FacturasEmitidasType.vb
     '''<remarks/>
     <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaPrestacionType

         ''' <summary>
         ''' These three strings go out verbatim, and no relation between them is enforced here.
         ''' </summary>
         Private tipoImpositivoField As String

         Private baseImponibleField As String

         Private cuotaRepercutidaField As String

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
         Public Property CuotaRepercutida() As String
             Get
                 Return Me.cuotaRepercutidaField
             End Get
             Set(ByVal value As String)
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
