Option Strict Off
Option Explicit On

' The state agency's proxy of the FacturasEmitidas contract that the SII screens (055) call, with its
' completion handlers; the contract's types are this namespace's (FacturasEmitidas.Tipos.sii.vb and the files beside it).
Namespace FacturasEmitidas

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
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroFactEmitidas.wsdl"),  _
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
            Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasEmitidas_siiService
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
        Public Function SuministroLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRFacturasEmitidas1 As SuministroLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRFEmitidasType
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
        Public Function AnulacionLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal BajaLRFacturasEmitidas As BajaLRFacturasEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaFEmitidasType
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
        Public Function ConsultaLRFacturasEmitidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasEmitidasType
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
        Public Function ConsultaLRFactInformadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasCliente", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasCliente1 As ConsultaLRFactInformadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasCliente", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasClienteType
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
        Public Function ConsultaLRFactInformadasAgrupadasCliente(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasCliente1 As ConsultaLRFactInformadasAgrupadasClienteType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasCliente", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasClienteType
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

    ' SuministroLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRFacturasEmitidas)
    Public Delegate Sub SuministroLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRFacturasEmitidasCompletedEventArgs)

    ' AnulacionLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRFacturasEmitidas)
    Public Delegate Sub AnulacionLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRFacturasEmitidasCompletedEventArgs)

    ' ConsultaLRFacturasEmitidasCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFacturasEmitidas)
    Public Delegate Sub ConsultaLRFacturasEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFacturasEmitidasCompletedEventArgs)

    ' ConsultaLRFactInformadasClienteCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasCliente)
    Public Delegate Sub ConsultaLRFactInformadasClienteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasClienteCompletedEventArgs)

    ' ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasAgrupadasCliente)
    Public Delegate Sub ConsultaLRFactInformadasAgrupadasClienteCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs)

End Namespace
