Option Strict Off
Option Explicit On

' The gipuzkoa agency's contract (OpTrascendenciaTributaria) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the gipuzkoa sub-folder and the regional parts).
Namespace OpTrascendenciaTributaria.gipuzkoa

    ' siiService: from 191_CyrinexExpertisBusinessSIIOpTras/src/siiService.vb
    ''' <summary>
    ''' Proxy for the siiBinding SOAP binding. Each operation comes as a blocking call, or as an
    ''' Async call that reports back through a matching Completed event. The XmlInclude list
    ''' registers these types with the serializer. An instance of one of them passed where a base
    ''' type is declared then serializes with an xsi:type. Dropping an entry makes serialization of
    ''' that type fail with an InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroOpTrascendTribu.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callbacks are created on the first Async call of each operation and then
        ''' reused, so each field stays Nothing until that operation is used.
        ''' </summary>
        Private SuministroLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRCobrosMetalicoOperationCompleted As System.Threading.SendOrPostCallback

        Private SuministroLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRAgenciasViajesOperationCompleted As System.Threading.SendOrPostCallback

        Private SuministroLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLROperacionesSegurosOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller has chosen UseDefaultCredentials, or when the configured URL was not
        ''' a localhost service. While it is False, the Url setter may still switch default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter. MyBase.Url is not yet a localhost address
            ' here, so this assignment never changes credentials.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTrascendenciaTributaria_gipuzkoa_siiService
            ' Default credentials are only switched on automatically for a localhost service on
            ' port 1024 or above.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit. The
                ' next line must run after it to undo that mark, so a later move to a remote URL
                ' can still turn credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local configured URL fixes the flag, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows rather than Overrides, so code holding this proxy as a SoapHttpClientProtocol
        ''' sets the base Url and skips the credential handling below.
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
                ' The new URL is stored in every case, even when credentials were left as they
                ' were.
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment, even False, stops the Url setter from changing
                ' credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Async results reach callers only through these events. A call made with no handler
        ''' attached completes without anyone seeing its response or error.
        ''' </summary>
        Public Event SuministroLRCobrosMetalicoCompleted As SuministroLRCobrosMetalicoCompletedEventHandler

        Public Event AnulacionLRCobrosMetalicoCompleted As AnulacionLRCobrosMetalicoCompletedEventHandler

        Public Event ConsultaLRCobrosMetalicoCompleted As ConsultaLRCobrosMetalicoCompletedEventHandler

        Public Event SuministroLRAgenciasViajesCompleted As SuministroLRAgenciasViajesCompletedEventHandler

        Public Event AnulacionLRAgenciasViajesCompleted As AnulacionLRAgenciasViajesCompletedEventHandler

        Public Event ConsultaLRAgenciasViajesCompleted As ConsultaLRAgenciasViajesCompletedEventHandler

        Public Event SuministroLROperacionesSegurosCompleted As SuministroLROperacionesSegurosCompletedEventHandler

        Public Event AnulacionLROperacionesSegurosCompleted As AnulacionLROperacionesSegurosCompletedEventHandler

        Public Event ConsultaLROperacionesSegurosCompleted As ConsultaLROperacionesSegurosCompletedEventHandler

        ''' <summary>
        ''' An empty SOAPAction is sent. With Bare style the argument itself is the body element, so
        ''' the XmlElement name and namespace on the parameter and on the return value must match
        ''' the service schema.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
            ' Invoke blocks until the reply arrives. A SOAP fault is raised as a SoapException
            ' instead of being returned.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
            ' The response element is the only entry in results.
            Return CType(results(0),RespuestaLRIMetalicoType)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, and CancelAsync cannot single out a call started this way.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
            Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
        End Sub

        ''' <summary>
        ''' A userState that is not Nothing identifies this call for CancelAsync. It must differ
        ''' from the userState of every other call still pending on this instance, or InvokeAsync
        ''' rejects it.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
            ' Created lazily and kept for the life of the proxy, so repeated calls add no new
            ' delegates.
            If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs in the context captured when InvokeAsync was called. For a UI thread that means the
        ''' UI thread.
        ''' </summary>
        Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no handler is attached. The outcome of the call is
            ' then dropped.
            If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always completes with
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along unchanged, so handlers must check them
                ' before reading the result.
                RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This parameter has no element name, so the serializer takes it from the parameter name
        ''' BajaLRCobrosMetalico. Renaming the parameter changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
            Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
            Return CType(results(0),RespuestaLRBajaIMetalicoType)
        End Function

        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
            Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
            If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The request type is LRConsultaCobrosMetalicoType, but on the wire it is the
        ''' ConsultaLRCobrosMetalico element in the ConsultaLR.xsd namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1})
            Return CType(results(0),RespuestaConsultaLRCobrosMetalicoType)
        End Function

        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType)
            Me.ConsultaLRCobrosMetalicoAsync(ConsultaLRCobrosMetalico1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRCobrosMetalicoAsync(ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType, ByVal userState As Object)
            If (Me.ConsultaLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosMetalicoOperationCompleted = AddressOf Me.OnConsultaLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosMetalico", New Object() {ConsultaLRCobrosMetalico1}, Me.ConsultaLRCobrosMetalicoOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosMetalicoCompleted(Me, New ConsultaLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The pattern for cobros metálico repeats here. Request and response element names must
        ''' stay in step with the schema.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1})
            Return CType(results(0),RespuestaLRAgenciasViajesType)
        End Function

        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes)
            Me.SuministroLRAgenciasViajesAsync(SuministroLRAgenciasViajes1, Nothing)
        End Sub

        Public Overloads Sub SuministroLRAgenciasViajesAsync(ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes, ByVal userState As Object)
            If (Me.SuministroLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.SuministroLRAgenciasViajesOperationCompleted = AddressOf Me.OnSuministroLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRAgenciasViajes", New Object() {SuministroLRAgenciasViajes1}, Me.SuministroLRAgenciasViajesOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRAgenciasViajesCompleted(Me, New SuministroLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' As with cobros metálico cancellation, the element name comes from the parameter name
        ''' BajaLRAgenciasViajes. Keep the parameter named to match the schema.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
            Dim results() As Object = Me.Invoke("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes})
            Return CType(results(0),RespuestaLRBajaAgenciasViajesType)
        End Function

        Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes)
            Me.AnulacionLRAgenciasViajesAsync(BajaLRAgenciasViajes, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRAgenciasViajesAsync(ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes, ByVal userState As Object)
            If (Me.AnulacionLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.AnulacionLRAgenciasViajesOperationCompleted = AddressOf Me.OnAnulacionLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRAgenciasViajes", New Object() {BajaLRAgenciasViajes}, Me.AnulacionLRAgenciasViajesOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRAgenciasViajesCompleted(Me, New AnulacionLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The query uses the ConsultaLR.xsd namespace. Its response uses RespuestaConsultaLR.xsd,
        ''' not RespuestaSuministro.xsd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRAgenciasViajes", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLRAgenciasViajesType
            Dim results() As Object = Me.Invoke("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1})
            Return CType(results(0),RespuestaConsultaLRAgenciasViajesType)
        End Function

        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType)
            Me.ConsultaLRAgenciasViajesAsync(ConsultaLRAgenciasViajes1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRAgenciasViajesAsync(ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType, ByVal userState As Object)
            If (Me.ConsultaLRAgenciasViajesOperationCompleted Is Nothing) Then
                Me.ConsultaLRAgenciasViajesOperationCompleted = AddressOf Me.OnConsultaLRAgenciasViajesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRAgenciasViajes", New Object() {ConsultaLRAgenciasViajes1}, Me.ConsultaLRAgenciasViajesOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRAgenciasViajesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRAgenciasViajesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRAgenciasViajesCompleted(Me, New ConsultaLRAgenciasViajesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The request element is named explicitly, so the trailing 1 on the parameter does not
        ''' reach the XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1})
            Return CType(results(0),RespuestaLROperacionesSegurosType)
        End Function

        Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros)
            Me.SuministroLROperacionesSegurosAsync(SuministroLROperacionesSeguros1, Nothing)
        End Sub

        Public Overloads Sub SuministroLROperacionesSegurosAsync(ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros, ByVal userState As Object)
            If (Me.SuministroLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.SuministroLROperacionesSegurosOperationCompleted = AddressOf Me.OnSuministroLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("SuministroLROperacionesSeguros", New Object() {SuministroLROperacionesSeguros1}, Me.SuministroLROperacionesSegurosOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLROperacionesSegurosCompleted(Me, New SuministroLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The element name comes from the parameter name BajaLROperacionesSeguros, so renaming it
        ''' changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
            Dim results() As Object = Me.Invoke("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros})
            Return CType(results(0),RespuestaLRBajaOperacionesSegurosType)
        End Function

        Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros)
            Me.AnulacionLROperacionesSegurosAsync(BajaLROperacionesSeguros, Nothing)
        End Sub

        Public Overloads Sub AnulacionLROperacionesSegurosAsync(ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros, ByVal userState As Object)
            If (Me.AnulacionLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.AnulacionLROperacionesSegurosOperationCompleted = AddressOf Me.OnAnulacionLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLROperacionesSeguros", New Object() {BajaLROperacionesSeguros}, Me.AnulacionLROperacionesSegurosOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLROperacionesSegurosCompleted(Me, New AnulacionLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The request type name differs from its element name ConsultaLROperacionesSeguros. The
        ''' element name is what the service matches.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
            Dim results() As Object = Me.Invoke("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1})
            Return CType(results(0),RespuestaConsultaLROperacionesSegurosType)
        End Function

        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType)
            Me.ConsultaLROperacionesSegurosAsync(ConsultaLROperacionesSeguros1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLROperacionesSegurosAsync(ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType, ByVal userState As Object)
            If (Me.ConsultaLROperacionesSegurosOperationCompleted Is Nothing) Then
                Me.ConsultaLROperacionesSegurosOperationCompleted = AddressOf Me.OnConsultaLROperacionesSegurosOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLROperacionesSeguros", New Object() {ConsultaLROperacionesSeguros1}, Me.ConsultaLROperacionesSegurosOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLROperacionesSegurosOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLROperacionesSegurosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLROperacionesSegurosCompleted(Me, New ConsultaLROperacionesSegurosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels only the pending call started with this userState. The cancelled call's
        ''' Completed event is raised with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL counts as a local development service for the default-credential
        ''' rules above. It does not look at whether a service is running.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so the constructor's first Url assignment reaches
            ' here with the base default value and returns False.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here. A bad configured URL
            ' therefore makes the constructor throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' SuministroLRCobrosMetalico: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' AnonymousType marks this as content with no named schema type. Members inherited from
    ''' SuministroInformacion are serialized before RegistroLRCobrosMetalico.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class SuministroLRCobrosMetalico
        Inherits SuministroInformacion

        Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType

        ''' <summary>
        ''' Items are written as repeated RegistroLRCobrosMetalico elements with no wrapping
        ''' element. An array that is Nothing or empty writes no elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")> _
        Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
            Get
                Return Me.registroLRCobrosMetalicoField
            End Get
            Set(ByVal value As LRCobrosMetalicoType())
                Me.registroLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ' BajaLRCobrosMetalico: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Cancellation request for cash-collection records. It derives from SuministroInformacionBaja
    ''' rather than from SuministroInformacion as the submission classes do. Being anonymous, its
    ''' element name comes from wherever it is used, not from the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class BajaLRCobrosMetalico
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' One RegistroLRBajaCobrosMetalico element per array entry, with no wrapper element. A
        ''' Nothing array sends no records.
        ''' </summary>
        Private registroLRBajaCobrosMetalicoField() As LRBajaCobrosMetalicoType

        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaCobrosMetalico")>  _
        Public Property RegistroLRBajaCobrosMetalico() As LRBajaCobrosMetalicoType()
            Get
                Return Me.registroLRBajaCobrosMetalicoField
            End Get
            Set
                Me.registroLRBajaCobrosMetalicoField = value
            End Set
        End Property
    End Class

    ' LRConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLibroRegistro.vb
    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same shape as the intra-community query, with the cash receipt filter. Both share the
        ''' ConsultaLR.xsd namespace.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class

    ' SuministroLROperacionesSeguros: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Submission request for insurance records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLROperacionesSeguros
        Inherits SuministroInformacion

        ''' <summary>
        ''' One RegistroLROperacionesSeguros element per entry, with no wrapper element. A Nothing
        ''' array sends no records.
        ''' </summary>
        Private registroLROperacionesSegurosField() As LROperacionesSegurosType

        <System.Xml.Serialization.XmlElementAttribute("RegistroLROperacionesSeguros")>  _
        Public Property RegistroLROperacionesSeguros() As LROperacionesSegurosType()
            Get
                Return Me.registroLROperacionesSegurosField
            End Get
            Set
                Me.registroLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    ' RespuestaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a registration submission of travel-agency operations, with one
    ''' RespuestaAgenciasViajesType per line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' FacturaRespuestaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/FacturaRespuestaType.vb
        Public Class FacturaRespuestaType

            ''' <summary>
            ''' Members are written in declaration order, and before any subclass members. TipoFactura
            ''' has no Specified companion, so no flag controls whether it is written.
            ''' </summary>
            Private tipoFacturaField As ClaveTipoFacturaType
            Private tipoRectificativaField As ClaveTipoRectificativaType
            ''' <summary>
            ''' TipoRectificativa is written only when this flag is True, and reading sets the flag True
            ''' when the element is present. Setting the value without the flag leaves the element out.
            ''' The flag itself is System.Xml.Serialization.XmlIgnoreAttribute, so it never appears in the XML.
            ''' </summary>
            Private tipoRectificativaFieldSpecified As Boolean
            ''' <summary>
            ''' For both invoice lists, a Nothing array omits the wrapper and an empty array writes an
            ''' empty one. Nothing items are skipped because IsNullable is False.
            ''' </summary>
            Private facturasAgrupadasField() As IDFacturaARType
            Private facturasRectificadasField() As IDFacturaARType
            ''' <summary>
            ''' This member has no Specified flag, so it is written only when it holds an object.
            ''' </summary>
            Private importeRectificacionField As DesgloseRectificacionType
            Private fechaOperacionField As String
            ''' <summary>
            ''' The main key has no Specified flag. Each of the two additional keys below is sent only
            ''' when its own flag is True.
            ''' </summary>
            Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
            Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
            ''' <summary>
            ''' For example, assigning Adicional1 while this flag stays False writes only the main key.
            ''' </summary>
            Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
            Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
            Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
            Private numRegistroAcuerdoFacturacionField As String
            ''' <summary>
            ''' Amounts are plain strings that no setter checks or formats, so the text reaches the XML
            ''' exactly as assigned.
            ''' </summary>
            Private importeTotalField As String
            Private baseImponibleACosteField As String
            Private descripcionOperacionField As String
            Private refExternaField As String
            ''' <summary>
            ''' The XmlElement name for this property contains dots, which a VB identifier cannot, so
            ''' the element name and the property name differ. Changing that string stops incoming
            ''' elements from matching.
            ''' </summary>
            Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
            Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
            ''' <summary>
            ''' This is a reference type without a flag, so it appears only when it is not Nothing.
            ''' </summary>
            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
            Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
            ''' <summary>
            ''' Like TipoRectificativa, this value and Macrodato are sent only with their Specified
            ''' flags set. After reading, a False flag means the element was absent and the value is
            ''' just the type's default.
            ''' </summary>
            Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
            Private macrodatoField As MacrodatoType
            Private macrodatoFieldSpecified As Boolean

            ''' <summary>
            ''' XmlSerializer needs this public parameterless constructor for this type and every
            ''' subclass.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"

            Public Overloads Property TipoFactura() As ClaveTipoFacturaType
                Get
                    Return Me.tipoFacturaField
                End Get
                Set(ByVal Value As ClaveTipoFacturaType)
                    Me.tipoFacturaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property TipoRectificativa() As ClaveTipoRectificativaType
                Get
                    Return Me.tipoRectificativaField
                End Get
                Set(ByVal Value As ClaveTipoRectificativaType)
                    Me.tipoRectificativaField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property TipoRectificativaSpecified() As Boolean
                Get
                    Return Me.tipoRectificativaFieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.tipoRectificativaFieldSpecified = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
            Public Overloads Property FacturasAgrupadas() As IDFacturaARType()
                Get
                    Return Me.facturasAgrupadasField
                End Get
                Set(ByVal Value As IDFacturaARType())
                    Me.facturasAgrupadasField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
            Public Overloads Property FacturasRectificadas() As IDFacturaARType()
                Get
                    Return Me.facturasRectificadasField
                End Get
                Set(ByVal Value As IDFacturaARType())
                    Me.facturasRectificadasField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property ImporteRectificacion() As DesgloseRectificacionType
                Get
                    Return Me.importeRectificacionField
                End Get
                Set(ByVal Value As DesgloseRectificacionType)
                    Me.importeRectificacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property FechaOperacion() As String
                Get
                    Return Me.fechaOperacionField
                End Get
                Set(ByVal Value As String)
                    Me.fechaOperacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
                Get
                    Return Me.claveRegimenEspecialOTrascendenciaField
                End Get
                Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                    Me.claveRegimenEspecialOTrascendenciaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
                Get
                    Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
                End Get
                Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                    Me.claveRegimenEspecialOTrascendenciaAdicional1Field = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
                Get
                    Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = Value
                End Set
            End Property


            '''<remarks/>
            Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
                Get
                    Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
                End Get
                Set(ByVal Value As IdOperacionesTrascendenciaTributariaType)
                    Me.claveRegimenEspecialOTrascendenciaAdicional2Field = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
                Get
                    Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property NumRegistroAcuerdoFacturacion() As String
                Get
                    Return Me.numRegistroAcuerdoFacturacionField
                End Get
                Set(ByVal Value As String)
                    Me.numRegistroAcuerdoFacturacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property ImporteTotal() As String
                Get
                    Return Me.importeTotalField
                End Get
                Set(ByVal Value As String)
                    Me.importeTotalField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property BaseImponibleACoste() As String
                Get
                    Return Me.baseImponibleACosteField
                End Get
                Set(ByVal Value As String)
                    Me.baseImponibleACosteField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property DescripcionOperacion() As String
                Get
                    Return Me.descripcionOperacionField
                End Get
                Set(ByVal Value As String)
                    Me.descripcionOperacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property RefExterna() As String
                Get
                    Return Me.refExternaField
                End Get
                Set(ByVal Value As String)
                    Me.refExternaField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
            Public Overloads Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
                Get
                    Return Me.facturaSimplificadaArticulos72_73Field
                End Get
                Set(ByVal Value As SimplificadaCualificadaType)
                    Me.facturaSimplificadaArticulos72_73Field = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property FacturaSimplificadaArticulos72_73Specified() As Boolean
                Get
                    Return Me.facturaSimplificadaArticulos72_73FieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.facturaSimplificadaArticulos72_73FieldSpecified = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal Value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
                Get
                    Return Me.regPrevioGGEEoREDEMEoCompetenciaField
                End Get
                Set(ByVal Value As RegPrevioGGEEoREDEMEoCompetenciaType)
                    Me.regPrevioGGEEoREDEMEoCompetenciaField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
                Get
                    Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property Macrodato() As MacrodatoType
                Get
                    Return Me.macrodatoField
                End Get
                Set(ByVal Value As MacrodatoType)
                    Me.macrodatoField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlIgnoreAttribute()>
            Public Overloads Property MacrodatoSpecified() As Boolean
                Get
                    Return Me.macrodatoFieldSpecified
                End Get
                Set(ByVal Value As Boolean)
                    Me.macrodatoFieldSpecified = Value
                End Set
            End Property
    #End Region


        End Class

    ' RespuestaConsultaLRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Flat repeated element with no wrapper; the name must match the schema or the records are
        ''' dropped on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = Value
            End Set
        End Property

    End Class

    ' RespuestaLRIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a registration submission of cash receipts, with one RespuestaMetalicoType per
    ''' line. RespuestaLinea stays Nothing when the reply lists no lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' FacturaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base de factura expedida o recibida
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaType

        ''' <summary>
        ''' Base for issued and received invoices. The XmlInclude attributes let the serializer
        ''' accept a FacturaExpedidaType or FacturaRecibidaType wherever FacturaType is the declared
        ''' type, marking it with xsi:type. A new subclass needs its own XmlInclude here, or
        ''' serializing it through such a member throws InvalidOperationException.
        ''' </summary>
        Private mtipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' An enum field can never be Nothing, so its companion Specified flag decides whether the
        ''' element is written at all.
        ''' </summary>
        Private mtipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' False by default, so TipoRectificativa stays out of the XML until this is set True,
        ''' whatever value the enum holds.
        ''' </summary>
        Private mtipoRectificativaFieldSpecified As Boolean

        Private mfacturasAgrupadasField() As IDFacturaARType

        Private mfacturasRectificadasField() As IDFacturaARType

        Private mimporteRectificacionField As DesgloseRectificacionType

        Private mfechaOperacionField As String

        Private mclaveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private mclaveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private mclaveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private mnumRegistroAcuerdoFacturacionField As String

        Private mimporteTotalField As String

        Private mbaseImponibleACosteField As String

        Private mdescripcionOperacionField As String

        Private mrefExternaField As String

        Private mfacturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private mfacturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private mregPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private mmacrodatoField As MacrodatoType

        Private mmacrodatoFieldSpecified As Boolean

        ''' <summary>
        ''' TipoFactura has no Specified companion and is always written. If it is never assigned,
        ''' the enum's zero value goes out.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType

            Get
                Return Me.mtipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.mtipoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning TipoRectificativa alone has no effect on the output;
        ''' TipoRectificativaSpecified must also be True.
        ''' </summary>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType

            Get
                Return Me.mtipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.mtipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization the serializer sets
        ''' it True only when the element was present, so False after reading means absent, not
        ''' zero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean

            Get
                Return Me.mtipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mtipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Items are written as IDFacturaAgrupada children inside a FacturasAgrupadas wrapper.
        ''' Nothing writes no wrapper, an empty array writes an empty wrapper, and Nothing entries
        ''' are skipped because IsNullable is False.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()

            Get
                Return Me.mfacturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.mfacturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same array rules as FacturasAgrupadas, with IDFacturaRectificada as the item element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()

            Get
                Return Me.mfacturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.mfacturasRectificadasField = value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType

            Get
                Return Me.mimporteRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.mimporteRectificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written verbatim as text, with no date formatting by the serializer. The caller must
        ''' already hold the format the schema expects.
        ''' </summary>
        Public Property FechaOperacion() As String

            Get
                Return Me.mfechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.mfechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Like TipoFactura, this key has no Specified companion and is always written, even when
        ''' never assigned.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' This additional key is written only when
        ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' This additional key is written only when
        ''' ClaveRegimenEspecialOTrascendenciaAdicional2Specified is True. The two additional keys
        ''' are independent, so the second can be sent without the first.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String

            Get
                Return Me.mnumRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.mnumRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Amounts are Strings and are written exactly as given. Decimal separator and number of
        ''' decimals come from whoever fills them. For example, Decimal.ToString under a Spanish
        ''' culture turns 1234.5 into "1234,5".
        ''' </summary>
        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Same verbatim rule as ImporteTotal; Nothing omits the element.
        ''' </summary>
        Public Property BaseImponibleACoste() As String

            Get
                Return Me.mbaseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.mbaseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String

            Get
                Return Me.mdescripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.mdescripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name keeps the dots that a VB identifier cannot hold. The property can be
        ''' renamed freely, but this string must stay character for character, since element names
        ''' are matched exactly on both write and read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType

            Get
                Return Me.mfacturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.mfacturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' The FacturaSimplificadaArticulos7.2_7.3 element is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean

            Get
                Return Me.mfacturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reference type with no Specified companion: Nothing omits the element, any instance
        ''' writes it.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType

            Get
                Return Me.mregPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.mregPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean

            Get
                Return Me.mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when MacrodatoSpecified is True. A value set without the flag is silently
        ''' dropped from the output.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType

            Get
                Return Me.mmacrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.mmacrodatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean

            Get
                Return Me.mmacrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mmacrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Lines of a travel-agency deletion reply. They follow the same unwrapped RespuestaLinea
        ''' layout and the base-first element order as the insurance reply.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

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

    ' RespuestaComunAltaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Common part of the replies to registration submissions. Each XmlInclude lets a serializer
    ''' created for this base type read and write that subtype through xsi:type. A subtype left off
    ''' the list makes XmlSerializer throw InvalidOperationException when it meets that subtype
    ''' through the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))> _
    Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Serializable exposes these private field names to binary serialization, so renaming a
        ''' field breaks data that was already stored in that form.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSii

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Elements are written in the order the properties are declared, and base-class members
        ''' come before the derived RespuestaLinea. When adding or moving a property, keep it in the
        ''' schema's sequence.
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

        ''' <summary>
        ''' This is the state of the whole shipment. Each line has its own EstadoRegistro, so a
        ''' shipment state does not tell which lines failed.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property

    End Class

    ' RegistroSii: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' Every subclass that may be assigned where a RegistroSii is expected must be listed in an
    ''' XmlInclude here. XmlSerializer builds its type map from this list and throws when it meets a
    ''' derived type that is not on it. Included types are written with an xsi:type attribute naming
    ''' their own XML type and namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Every filter and record below inherits this period. A null value leaves
        ''' PeriodoLiquidacion out of the XML.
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

    ' BajaLRAgenciasViajes: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Cancellation request for travel-agency records, on the SuministroInformacionBaja base like
    ''' the cash-collection cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class BajaLRAgenciasViajes
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' One RegistroLRBajaAgenciasViajes element per entry, with no wrapper element. A Nothing
        ''' array sends no records.
        ''' </summary>
        Private registroLRBajaAgenciasViajesField() As LRBajaAgenciasViajesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaAgenciasViajes")>  _
        Public Property RegistroLRBajaAgenciasViajes() As LRBajaAgenciasViajesType()
            Get
                Return Me.registroLRBajaAgenciasViajesField
            End Get
            Set
                Me.registroLRBajaAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' LRConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLibroRegistro.vb
    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Travel agency query. Which filter elements can appear depends only on the filter type
        ''' assigned here.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Flat repeated element with no wrapper; the name must match the schema or the records are
        ''' dropped on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = Value
            End Set
        End Property

    End Class

    ' SuministroInformacionBaja: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Unlike the reply classes around it, this type is in the SuministroInformacion.xsd namespace.
    ''' Its Cabecera child is read and written in that namespace, and changing it makes the element
    ''' stop matching.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' RespuestaConsultaLRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' Flat repeated element with no wrapper; the name must match the schema or the records are
        ''' dropped on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = Value
            End Set
        End Property

    End Class

    ' RespuestaLRBajaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' The base members CSV, DatosPresentacion, Cabecera and EstadoEnvio are always written
        ''' before the RespuestaLinea elements. XmlSerializer emits inherited members first.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' Each array item is written as its own RespuestaLinea element, with no wrapping element
        ''' around the list. Setting Nothing or an empty array writes no lines. When a reply has no
        ''' lines, this property may be Nothing rather than empty, so check it before For Each or
        ''' indexing.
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

    ' RespuestaLRBajaIMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Cash reply lines, read through this subclass. A base-typed reference exposes only the
        ''' envelope members.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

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

    ' LRConsultaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the query envelope for insurance operations. Everything the query filters on sits in
    ''' FiltroConsulta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <summary>
        ''' A null filter leaves the FiltroConsulta element out of the query.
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

    ' RespuestaComunBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' XmlInclude is what lets XmlSerializer handle a subclass through a reference typed as this
    ''' base. On output it writes xsi:type, and on input it maps xsi:type back to the listed class.
    ''' A new deletion reply class must be added to this list. Otherwise serializing it through the
    ''' base throws InvalidOperationException, and an incoming xsi:type naming it cannot be
    ''' resolved.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunBajaType

        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiBaja

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' This envelope CSV is a separate element from the CSV on each RespuestaLinea. Reading one
        ''' does not give the other, and either can be Nothing on its own.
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
        ''' The DatosPresentacion element is in the reply namespace, because XmlSerializer qualifies
        ''' each member with the namespace of the type that declares it. Its children,
        ''' NIFPresentador and TimestampPresentacion, are in the SuministroInformacion namespace.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The same mixed-namespace rule applies here. Cabecera is written in the reply namespace,
        ''' while IDVersionSii and Titular inside it use the SuministroInformacion namespace.
        ''' </summary>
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

    ' ConsultaInformacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType))> _
    Partial Public Class ConsultaInformacion

        ''' <summary>
        ''' Base of every request and response class in this file. The XmlInclude list above must
        ''' name each derived class. Without it, XmlSerializer throws InvalidOperationException when
        ''' it meets an unlisted subclass through a ConsultaInformacion reference, or reads an
        ''' xsi:type it does not know. A new message class needs an entry here and on its direct
        ''' base. Cabecera is declared here, and XmlSerializer writes base-class members before
        ''' derived ones, so the header always comes first in every message.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = Value
            End Set
        End Property

    End Class

    ' RespuestaLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a registration submission of insurance operations, with one
    ''' RespuestaOperacionesSegurosType per line after the common shipment members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' BajaLROperacionesSeguros: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/SiiRespSuminstro.vb (its XML namespaces those of this agency)
    Public Class BajaLROperacionesSeguros
      Inherits SuministroInformacionBaja

      ''' <summary>
      ''' Cancellation batch. The element name RegistroLRBajaOperacionesSeguros differs from the item
      ''' type name LRBajaRegistroLROperacionesSegurosType. The XmlElement name is what appears in the
      ''' XML.
      ''' </summary>
      Private registroLRBajaOperacionesSegurosField() As LRBajaRegistroLROperacionesSegurosType

      '''<remarks/>
      <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaOperacionesSeguros")>
      Public Property RegistroLRBajaOperacionesSeguros() As LRBajaRegistroLROperacionesSegurosType()
        Get
          Return Me.registroLRBajaOperacionesSegurosField
        End Get
        Set(ByVal value As LRBajaRegistroLROperacionesSegurosType())
          Me.registroLRBajaOperacionesSegurosField = value
        End Set
      End Property
    End Class

    ' SuministroInformacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Base of the submission requests below. It holds only the header; each subclass adds its own
    ''' array of records, written after Cabecera.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacion

        ''' <summary>
        ''' The only member of the request base, so every submission class inherits this header.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' SuministroLRAgenciasViajes: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    ''' <summary>
    ''' Submission request for travel-agency records, built on the same header base as the other
    ''' submission classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class SuministroLRAgenciasViajes
        Inherits SuministroInformacion

        ''' <summary>
        ''' One RegistroLRAgenciasViajes element per entry, with no wrapper element. A Nothing array
        ''' sends no records.
        ''' </summary>
        Private registroLRAgenciasViajesField() As LRAgenciasViajesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroLRAgenciasViajes")>  _
        Public Property RegistroLRAgenciasViajes() As LRAgenciasViajesType()
            Get
                Return Me.registroLRAgenciasViajesField
            End Get
            Set
                Me.registroLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' RegistroSii members come first, then these in declaration order. Without an Order setting,
    ''' reordering the properties reorders the elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' The amount is text and is written exactly as set. No number formatting or culture
        ''' conversion happens here, so the caller supplies the decimal form the schema expects.
        ''' </summary>
        Private importeTotalField As String
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        ''' <summary>
        ''' With no XmlElement attribute the element name is the property name, so renaming a
        ''' property changes the XML it reads and writes.
        ''' </summary>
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
        ''' <summary>
        ''' Left as Nothing, EntidadSucedida is omitted from the output.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRBajaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para informaci¾n LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Cash receipt cancellation: the counterparty is its only element of its own.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

    End Class

    ' LRFiltroCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the cash collection filter. It has the same shape as the travel agency filter, with
    ''' CobroModificado in place of RegistroModificado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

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
        ''' This flag gates CobroModificado in the same way. The value is written only when the flag
        ''' is True.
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

    ' LROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Insurance operations record. Order is Contraparte, ClaveOperacion, ImporteTotal,
        ''' EntidadSucedida.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mclaveOperacionField As ClaveOperacionType

        Private mimporteTotalField As String

        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' ClaveOperacion has no Specified companion and is always written, its zero value
        ''' included.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType

            Get
                Return Me.mclaveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.mclaveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one travel-agency line, identified by period and counterpart. It has no
    ''' ClaveOperacion, unlike the insurance line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/IDFacturaARType.vb
        Public Class IDFacturaARType

            ''' <summary>
            ''' Both values are text copied into the XML as given. Nothing here checks the date format.
            ''' </summary>
            Private numSerieFacturaEmisorField As String
            Private fechaExpedicionFacturaEmisorField As String

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"
            Public Overloads Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal Value As String)
                    Me.numSerieFacturaEmisorField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal Value As String)
                    Me.fechaExpedicionFacturaEmisorField = Value
                End Set
            End Property
    #End Region
        End Class

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaUnicaESType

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

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/DesgloseRectificacionType.vb
        Public Class DesgloseRectificacionType

            ''' <summary>
            ''' The three amounts are independent strings, and nothing here derives the quota from the
            ''' base. A member left at Nothing is omitted, so setting only base and quota leaves out the
            ''' surcharge element.
            ''' </summary>
            Private baseRectificadaField As String
            Private cuotaRectificadaField As String
            Private cuotaRecargoRectificadoField As String

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"

            '''<remarks/>
            Public Overloads Property BaseRectificada() As String
                Get
                    Return Me.baseRectificadaField
                End Get
                Set(ByVal Value As String)
                    Me.baseRectificadaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaRectificada() As String
                Get
                    Return Me.cuotaRectificadaField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaRectificadaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaRecargoRectificado() As String
                Get
                    Return Me.cuotaRecargoRectificadoField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaRecargoRectificadoField = Value
                End Set
            End Property
    #End Region
        End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' RespuestaConsultaLRFacturasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Shared part of the seven list responses: period, paging indicator and query result. Each
        ''' subclass adds only its record array, which is written after these three members. The
        ''' XmlInclude list on this class lets a serializer built for this base read and write any
        ''' of the seven; a new list response must be added there too.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property

    End Class

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Travel agency data reuses RespuestaCobrosMetalicoType, so any change to the cash receipt
        ''' response shape also changes this element.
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

    ' RespuestaMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one cash-receipt line, with the same members and order as the travel-agency line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' FacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Factura expedida por la que se efectúan las operaciones
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Issued invoice body. All of its elements follow every FacturaType element in the output,
        ''' because base members are written first.
        ''' </summary>
        Private mdatosInmuebleField() As DatosInmuebleType

        Private mimporteTransmisionInmueblesSujetoAIVAField As String

        Private memitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private memitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private mvariosDestinatariosField As VariosDestinatariosType

        Private mvariosDestinatariosFieldSpecified As Boolean

        Private mcuponField As CuponType

        Private mcuponFieldSpecified As Boolean

        Private mfacturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mtipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Property details go out as DetalleInmueble items inside a DatosInmueble wrapper. Nothing
        ''' omits the wrapper and Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()

            Get
                Return Me.mdatosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.mdatosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount held as text and written verbatim, with the same formatting responsibility as
        ''' ImporteTotal.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String

            Get
                Return Me.mimporteTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.mimporteTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when EmitidaPorTercerosODestinatarioSpecified is True.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType

            Get
                Return Me.memitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.memitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean

            Get
                Return Me.memitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.memitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario but is a
        ''' separate element, gated by its own Specified flag.
        ''' </summary>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType

            Get
                Return Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean

            Get
                Return Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when VariosDestinatariosSpecified is True.
        ''' </summary>
        Public Property VariosDestinatarios() As VariosDestinatariosType

            Get
                Return Me.mvariosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.mvariosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean

            Get
                Return Me.mvariosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mvariosDestinatariosFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when CuponSpecified is True.
        ''' </summary>
        Public Property Cupon() As CuponType

            Get
                Return Me.mcuponField
            End Get
            Set(ByVal value As CuponType)
                Me.mcuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean

            Get
                Return Me.mcuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mcuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The XML name is fixed by this attribute, dots included, and is compared literally. The
        ''' property name and the element name need not match.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType

            Get
                Return Me.mfacturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.mfacturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean

            Get
                Return Me.mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The counterparty is declared here and in FacturaRecibidaType, not in FacturaType, so
        ''' each appears after all base class elements.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper for the breakdown choice. When this is Nothing, no TipoDesglose element is
        ''' written.
        ''' </summary>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose

            Get
                Return Me.mtipoDesgloseField
            End Get
            Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
                Me.mtipoDesgloseField = value
            End Set
        End Property
    End Class

    ' FacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Registros de información de facturas recibidas
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' Received invoice body. DesgloseFactura, Contraparte, FechaRegContable and CuotaDeducible
        ''' are written in that order after all FacturaType elements.
        ''' </summary>
        Private mdesgloseFacturaField As DesgloseFacturaRecibidasType
        Private mcontraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Date text written verbatim, like FechaOperacion.
        ''' </summary>
        Private mfechaRegContableField As String

        ''' <summary>
        ''' Amount text written verbatim. Nothing omits the element.
        ''' </summary>
        Private mcuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType

            Get
                Return Me.mdesgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.mdesgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String

            Get
                Return Me.mfechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.mfechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String

            Get
                Return Me.mcuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.mcuotaDeducibleField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Travel-agency deletion line. It has the same members as the insurance line except
    ''' ClaveOperacion, written in the order declared here.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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
        ''' Same rule as the other error codes: the integer is kept as unparsed text, and Nothing
        ''' omits the element.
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

    ' RespuestaLROComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/bizkaia/RespuestaComunAltaType.vb (its XML namespaces those of this agency)
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' The XmlElement name flattens the array into repeated RespuestaLinea elements with no
        ''' wrapping element. The field is not initialised, so it can be Nothing; check before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                ' Returns the stored array itself, not a copy, so changing an item changes this
                ' reply.
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' CabeceraSii: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' The submission header is echoed back in the reply. It is in the SuministroInformacion.xsd
    ''' namespace, like RegistroDuplicadoType, so its children use that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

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

    ' RespuestaLRFEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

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

    ' EstadoEnvioType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/bizkaia/RespuestaComunAltaType.vb (its XML namespaces those of this agency)
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Lines are RespuestaBienType, which carries both a PeriodoLiquidacion and an IDFactura.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        '''<remarks/>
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

    ' DatosPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' This class uses the SuministroInformacion namespace, not the reply namespace used by most of
    ''' this file. Changing it changes how its child elements are qualified. XmlSerializer skips
    ''' elements it cannot match, so a mismatch leaves these properties Nothing instead of raising
    ''' an error.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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
        ''' Kept as a String, so the timestamp is not parsed. No culture or time-zone conversion
        ''' happens on read or write.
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

    ' RespuestaLRFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/bizkaia/RespuestaComunAltaType.vb (its XML namespaces those of this agency)
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' The element name is the same RespuestaLinea in every subclass. Only the declared item
        ''' type differs, here RespuestaRecibidaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        '''<remarks/>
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

    ' LRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Capital goods cancellation. Besides the invoice identification it carries
        ''' IdentificacionBien and RefExterna, each omitted when Nothing.
        ''' </summary>
        Private mIDFacturaField As IDFacturaComunitariaType

        Private midentificacionBienField As String

        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String

            Get
                Return Me.midentificacionBienField
            End Get
            Set(ByVal value As String)
                Me.midentificacionBienField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class

    ' LRFiltroRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the received invoices filter. FechaCuadre and FechaPresentacion are independent
    ''' ranges, and either may be null to omit it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FechaCuadre reuses RangoFechaPresentacionType, so it has the same Desde and Hasta string
        ''' bounds as FechaPresentacion.
        ''' </summary>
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
        ''' This flag gates FacturaModificada in the same way. The value is written only when the
        ''' flag is True.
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
        ''' EstadoCuadre is written only when this flag is True. The flag is set to True when the
        ''' element is read, so check it before trusting EstadoCuadre on a deserialized object.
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

    ' LRFiltroAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the travel agency filter. Its paging key carries only a counterparty, and it has no
    ''' operation key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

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
        ''' This flag gates RegistroModificado in the same way. The value is written only when the
        ''' flag is True.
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

    ' LRBajaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Travel agency cancellation: the counterparty is its only element of its own.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

    End Class

    ' LRBajaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The cancellation uses IDFacturaRecibidaNombreBCType, a different identification type
        ''' from the one in LRFacturasRecibidasType.
        ''' </summary>
        Private mIDFacturaField As IDFacturaRecibidaNombreBCType

        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class

    ' LRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Capital goods record, identified with IDFacturaComunitariaType.
        ''' </summary>
        Private mIDFacturaField As IDFacturaComunitariaType

        Private mbienesInversionField As BienDeInversionType


        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A single BienDeInversionType, not an array, so each record carries one of them.
        ''' </summary>
        Public Property BienesInversion() As BienDeInversionType

            Get
                Return Me.mbienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.mbienesInversionField = value
            End Set
        End Property

    End Class

    ' LROperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Operaciones intracomunitarias de bienes
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Intra-community goods operation: IDFactura, Contraparte and OperacionIntracomunitaria in
        ''' that order, each omitted when Nothing.
        ''' </summary>
        Private mIDFacturaField As IDFacturaComunitariaType

        Private mcontraparteField As PersonaFisicaJuridicaType

        Private moperacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType

            Get
                Return Me.moperacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.moperacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ' LRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Detalle de factura recibida
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Received invoice record: RegistroSii members, then IDFactura, then FacturaRecibida.
        ''' </summary>
        Private mIDFacturaField As IDFacturaRecibidaType

        Private mfacturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType

            Get
                Return Me.mfacturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.mfacturaRecibidaField = value
            End Set
        End Property
    End Class

    ' LRBajaRegistroLROperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Insurance cancellation. Both members are written, and ClaveOperacion always appears
        ''' because it has no Specified flag.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mclaveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType

            Get
                Return Me.mclaveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.mclaveOperacionField = value
            End Set
        End Property
    End Class

    ' LRBajaOperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the removal record for intracommunity operations, in the SuministroLR.xsd namespace.
    ''' As a RegistroSii subclass it also carries PeriodoLiquidacion, and it must stay on the
    ''' XmlInclude list of RegistroSii.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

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

    ' LRFiltroEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the issued invoices filter. Its invoice identity has no issuer, and the counterparty
    ''' is filtered separately through Contraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FechaCuadre reuses RangoFechaPresentacionType, so it has the same Desde and Hasta string
        ''' bounds as FechaPresentacion.
        ''' </summary>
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
        ''' This flag gates FacturaModificada in the same way. The value is written only when the
        ''' flag is True.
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
        ''' EstadoCuadre is written only when this flag is True. The flag is set to True when the
        ''' element is read, so check it before trusting EstadoCuadre on a deserialized object.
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

    ' RegistroSiiPeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is an anonymous type nested in RegistroSii. It cannot be named through xsi:type and
    ''' exists only as the content of PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' The year is kept as text and written as given. No numeric or range check is made here.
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

    ' LRfacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Issued invoice record. Output order is inherited RegistroSii members, then IDFactura,
        ''' then FacturaExpedida, because XmlSerializer follows declaration order with base class
        ''' members first. Moving a declaration moves its element. DebuggerStepThrough makes the
        ''' debugger step over these accessors, so place breakpoints in the calling code.
        ''' </summary>
        Private mIDFacturaField As IDFacturaExpedidaType

        Private mfacturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' FacturaType and its subclasses carry the SuministroInformacion.xsd namespace, so the
        ''' elements declared there are written in that namespace rather than the SuministroLR.xsd
        ''' namespace of this record.
        ''' </summary>
        Public Property FacturaExpedida() As FacturaExpedidaType

            Get
                Return Me.mfacturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.mfacturaExpedidaField = value
            End Set
        End Property
    End Class

    ' LRFiltroDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the intracommunity operations filter. Its paging key reuses
    ''' IDFacturaComunitariaType, the same type that LRBajaOperacionIntracomunitariaType uses to
    ''' identify the invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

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
        ''' This flag gates FacturaModificada in the same way. The value is written only when the
        ''' flag is True.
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

    ' LRAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Travel agency record with no invoice identification. After the RegistroSii members only
        ''' Contraparte, ImporteTotal and EntidadSucedida are written.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mimporteTotalField As String

        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount text written verbatim, with the same formatting responsibility as
        ''' FacturaType.ImporteTotal.
        ''' </summary>
        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property
    End Class

    ' LRFiltroBienInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the capital goods filter. Its paging key adds IdentificacionBien to the invoice
    ''' identity fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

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
        ''' This flag gates FacturaModificada in the same way. The value is written only when the
        ''' flag is True.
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

    ' LRBajaExpedidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' Tipo base para informaci¾n LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Cancellation record for an issued invoice. It carries only the identification and
        ''' RefExterna, with no invoice body.
        ''' </summary>
        Private mIDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' A reference-type member left as Nothing produces no element. This also applies to every
        ''' other String and object member in these classes.
        ''' </summary>
        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class

    ' LRFiltroOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the query filter for insurance operations. The settlement period comes from
    ''' RegistroSii, and XmlSerializer writes base-class members before the ones declared here, so
    ''' PeriodoLiquidacion always precedes Contraparte in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' A null counterparty omits the element, so the query is not restricted by counterparty.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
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
        ''' XmlSerializer writes ClaveOperacion only when this flag is True, and sets the flag to
        ''' True when it reads the element. Assigning ClaveOperacion alone leaves the operation key
        ''' out of the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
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

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' This flag gates OperacionModificada in the same way. False keeps the element out of the
        ''' request whatever OperacionModificada holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A null key omits the paging element from the request.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Typed as RespuestaOperacionesSegurosType1, which keeps the schema's
        ''' RespuestaOperacionesSegurosType name in XML.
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

    ' CabeceraSiiBaja: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Deletion header, in the SuministroInformacion namespace like DatosPresentacionType.
    ''' IDVersionSii is always written before Titular.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' RespuestaOperacionesSegurosBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' One per-record result in an insurance-operations deletion reply. It is the only line type
    ''' here that carries ClaveOperacion. Properties serialize in declaration order, so reordering
    ''' them reorders the XML elements. Elements in any other namespace are skipped on read, leaving
    ''' the matching properties Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' Each reply line type has its own PeriodoLiquidacion class. They all hold Ejercicio and
        ''' Periodo, but they are distinct types, so a period from one reply kind must be copied
        ''' field by field, not assigned.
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
        ''' Declared as xs:integer in the XML but held as a String. The error code stays as the
        ''' element text and is never converted to a number here, so no overflow can occur in this
        ''' class, and callers that parse it pick their own numeric type. Nothing means the element
        ''' was absent on read, or it is omitted on write.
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
        ''' Line-level CSV, Nothing when the element is absent. Nothing in this class ties its
        ''' presence to EstadoRegistro or CodigoErrorRegistro.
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

    ' RespuestaMetalicoBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Cash deletion line. Its members match the travel-agency line, but it is a separate type with
    ''' its own period class, so the two cannot be handled through one shared type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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
        ''' Error code kept as text, declared xs:integer only for the XML form.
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

    ' RespuestaLRBajaFEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a cancellation submission of issued invoices. Shipment-level members come from
    ''' RespuestaComunBajaType, and the per-invoice results are in RespuestaLinea.
    ''' DebuggerStepThrough makes the debugger step over these accessors, so set breakpoints inside
    ''' them to stop here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType

        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' The element name marks each RespuestaLinea as a repeated element directly under the
        ''' reply, with no wrapper element. When the reply has no such element, the array stays
        ''' Nothing rather than empty, so check for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                ' The array reference is stored as given and not copied, so later changes to the
                ' caller's array show up here.
                Me.respuestaLineaField = value
            End Set
        End Property

    End Class

    ' RespuestaLRBajaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a cancellation submission of capital goods, with one RespuestaBienBajaType per
    ''' line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' RespuestaLRBajaOComunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Intra-community reply lines. They are identified per invoice rather than per period.
        ''' </summary>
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

    ' RespuestaLRBajaFRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Reply to a cancellation submission of received invoices. It has the same layout as the
    ''' issued-invoice reply, but each line is a RespuestaRecibidaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' RespuestaLRBajaFRecibidasPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' The lines here are RespuestaRecibidaPagoType, not a Baja line type, so payment lines carry
    ''' that type's members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' ConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The request is the inherited Cabecera plus this single filter; the filter content is
        ''' defined by LRFiltroInmueblesAdicionalesType.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <summary>
        ''' Flat repeated element with no wrapper; the name must match the schema or the records are
        ''' dropped on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = Value
            End Set
        End Property

    End Class

    ' ConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The request is the inherited Cabecera plus this single filter. Its paging key is sent
        ''' only when ClavePaginacionSpecified is True.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRFacturasEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' List response for issued invoices. Only the record array is added to the fields
        ''' inherited from RespuestaConsultaLRFacturasType.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' XmlElement on an array writes one element per item, all under this name, with no wrapper
        ''' element. Repeated siblings are read back into the array. A Nothing array writes no
        ''' elements. The name has to match the schema exactly; elements with any other name are
        ''' ignored on reading, and their records are lost without an error.
        ''' </summary>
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

    ' RespuestaConsultaFacturaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Keyed by IDFacturaExpedidaBCType, the same type LRFiltroCobrosType uses for the request.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaFacturaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Payments identify the invoice with IDFacturaRecibidaNombreBCType, which carries the
        ''' issuer's name and either NIF or IDOtro. Collections use IDFacturaExpedidaBCType instead,
        ''' so the two key types are not interchangeable.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaInmueblesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Unlike the payments and collections responses, this one has no IndicadorPaginacion.
        ''' RespuestaConsultaInmueblesAdicionalesType adds only the record array.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRFacturasRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' Flat repeated element with no wrapper, under the same naming rule as
        ''' RegistroRespuestaConsultaLRFacturasEmitidas.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Flat repeated element with no wrapper; the name must match the schema or the records are
        ''' dropped on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Written after the inherited IDFactura, IndicadorPaginacion and ResultadoConsulta. A
        ''' Nothing array writes no records.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' Only meaningful when ClavePaginacionSpecified is True; otherwise it holds 0 whether or
        ''' not the service sent a key.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' A Double defaults to 0, so this flag is the only way to tell an absent key from a key of
        ''' 0.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = Value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer pairs a Boolean named with the Specified suffix with the member of the
        ''' same base name. While this is False, ClavePaginacion is left out on writing. On reading
        ''' it is set to True only when the element was present. XmlIgnore keeps the flag itself out
        ''' of the XML.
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

    ' ConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The request is the inherited Cabecera plus this single filter.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = Value
            End Set
        End Property

    End Class

    ' RespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Written after the inherited IDFactura and ResultadoConsulta; one element per item, no
        ''' wrapper.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = Value
            End Set
        End Property

    End Class

    ' LRConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLibroRegistro.vb
    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Query for intra-community operation details. XmlSerializer writes the members inherited
        ''' from ConsultaInformacion before FiltroConsulta, so the filter always comes last in the
        ''' request.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroDetOperIntracomunitariasType

        ''' <summary>
        ''' Left as Nothing, no FiltroConsulta element is written and the query goes out without a
        ''' filter.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class

    ' LRConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Same layout as the capital-goods query. FiltroConsulta is declared in each subclass with its
    ''' own filter type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.SerializableAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' RespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Written after the inherited members; one RegistroRespuestaConsultaCobros element per
        ''' item, no wrapper.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' 0 when the element was absent; check ClavePaginacionSpecified to tell the cases apart.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = Value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same Specified pairing as in RespuestaConsultaPagosType. Read ClavePaginacionSpecified
        ''' before using ClavePaginacion.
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

    ' CabeceraConsultaSii: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Header carried by every query and response through ConsultaInformacion.Cabecera. This
        ''' class and ConsultaInformacion share the SuministroInformacion namespace, while requests
        ''' and responses declare their own.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = Value
            End Set
        End Property

    End Class

    ' LRConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Received-invoice variant of the same layout, filtered by LRFiltroRecibidasType.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.SerializableAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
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

    ' LRConsultaBienesInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR.vb
    ''' <summary>
    ''' Capital-goods query. XmlSerializer writes the members inherited from ConsultaInformacion
    ''' before FiltroConsulta, so this filter follows the common query fields.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.SerializableAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroBienInversionType

        ''' <summary>
        ''' Setting this to Nothing omits the FiltroConsulta element; no empty element is written.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one insurance-operation line. It identifies the line by period, counterpart and
    ''' ClaveOperacion rather than by an invoice ID. A line that was sent but is absent from the
    ''' reply gets no instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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
        ''' xs:integer has no size limit, so the code is kept as a String. Parse it into a numeric
        ''' type only where the range is known, or very long codes will overflow.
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
        ''' This verification code belongs to this line. The shipment has its own CSV on the common
        ''' reply type.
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
        ''' This is Nothing unless the reply includes the element, so test for Nothing before
        ''' reading the duplicate's state.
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

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' This type is in the SuministroInformacion namespace, while the response records use
    ''' RespuestaConsultaLR. If a namespace here no longer matches the incoming XML, XmlSerializer
    ''' skips those elements and leaves the properties Nothing rather than failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private itemField As Object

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

        ''' <summary>
        ''' The element name follows the runtime type of the value. A String is written as NIF, an
        ''' IDOtroType as IDOtro, and a value of any other type makes serialization throw. Nothing
        ''' writes neither element.
        ''' </summary>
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

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is an anonymous paging key for cash collection queries. It holds only the counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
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

    ' RangoFechaPresentacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Both bounds are plain strings and are written exactly as set. No date parsing or
        ''' formatting happens here, so the caller must supply the text form the schema expects. A
        ''' null bound is left out of the document.
        ''' </summary>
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

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' ContraparteConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' Child elements of this type are qualified with the SuministroInformacion.xsd namespace,
    ''' while the filters that hold it use ConsultaLR.xsd. Changing either URI changes the qualified
    ''' element names on the wire, and the XML no longer matches the schemas.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String

        ''' <summary>
        ''' Item is declared as Object because it holds one of two alternative elements, either a
        ''' NIF string or an IDOtroType.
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
        ''' The element name is chosen from the runtime type of Item: a String is written as NIF, an
        ''' IDOtroType as IDOtro. A null Item writes neither, and any other type makes serialization
        ''' fail. After deserializing, test the type of Item to know which of the two elements
        ''' arrived.
        ''' </summary>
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

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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
    End Enum

    ' RegistroDuplicadoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' The state of an earlier record that matches this line. It is in the
    ''' SuministroInformacion.xsd namespace, so its child elements are read in that namespace and
    ''' not in the reply's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' This property uses EstadoRegistroSIIType, which is a different type from the
        ''' EstadoRegistroType on the reply lines, so their values cannot be assigned to each other
        ''' directly.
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
        ''' As on the line types, the integer code is kept as text so that no length can overflow.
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

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' This class has no named XSD type (AnonymousType:=True) and exists only as the content of
        ''' PeriodoLiquidacion. Ejercicio is a String, so the year is written exactly as assigned.
        ''' No numeric check or padding is done here.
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

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum ResultadoConsultaType

        ConDatos

        SinDatos
    End Enum

    ' IndicadorPaginacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Insurance, travel agency, cash receipt, intra-community and investment goods responses share
    ''' this status block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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
        ''' xs:integer has no size limit, so the error code is carried as text instead of a
        ''' fixed-width number. Compare it as a string, or parse it knowing it may exceed Int32.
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

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Every query response record in this file uses this type as DatosPresentacion; a change here
    ''' affects all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Also the type of RegistroRespuestaConsultaAgenciasViajesType.DatosAgenciasViajes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' FacturaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SuministroLR.vb
    ''' <summary>
    ''' An┤nimo para insertar documento
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Maps an anonymous schema type defined inline, not a named complex type. Its single
        ''' member holds exactly one of two breakdown forms.
        ''' </summary>
        Private mItem As Object

        ''' <summary>
        ''' The element name comes from the runtime type of Item: a TipoConDesgloseType is written
        ''' as DesgloseTipoOperacion, a TipoSinDesgloseType as DesgloseFactura. Any other type makes
        ''' Serialize throw InvalidOperationException. Nothing leaves TipoDesglose empty. After
        ''' reading, test the type of Item to know which branch arrived.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object

            Get
                Return Me.mItem
            End Get
            Set(ByVal value As Object)
                Me.mItem = value
            End Set
        End Property
    End Class

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' DesgloseFacturaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/DesgloseFacturaRecibidasType.vb
        Public Class DesgloseFacturaRecibidasType

            Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
            Private desgloseIVAField() As DetalleIVARecibidaType

            '''<remarks/>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()

            End Sub
    #Region "Propiedades extendidas de Engine"
            ''' <summary>
            ''' A Nothing array omits the wrapper, and an empty array writes an empty wrapper. Nothing
            ''' entries are skipped because IsNullable is False.
            ''' </summary>
            <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
            Public Overloads Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
                Get
                    Return Me.inversionSujetoPasivoField
                End Get
                Set(ByVal Value As DetalleIVARecibida2Type())
                    Me.inversionSujetoPasivoField = Value
                End Set
            End Property

            '''<remarks/>
            <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
            Public Overloads Property DesgloseIVA() As DetalleIVARecibidaType()
                Get
                    Return Me.desgloseIVAField
                End Get
                Set(ByVal Value As DetalleIVARecibidaType())
                    Me.desgloseIVAField = Value
                End Set
            End Property
    #End Region

        End Class

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type for travel-agency lines only. It is not interchangeable with the other
    ''' PeriodoLiquidacion classes.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

    ' RespuestaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one intra-community line, identified by an IDFacturaComunitariaType. RefExterna
    ''' returns the sender's own reference, if one was supplied, so the line can be matched back to
    ''' the source record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' PersonaFisicaJuridicaESType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Members serialize in the order NombreRazon, NIFRepresentante, NIF. Reordering the properties
    ''' changes the element order written. None of the NIF values are validated here.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

        ''' <summary>
        ''' When NIFRepresentante is Nothing, the element is left out of the output.
        ''' </summary>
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

    ' RespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one issued-invoice line, identified by IDFacturaExpedidaType and otherwise laid
    ''' out like the received-invoice line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' RespuestaBienType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one capital-goods line. It carries the period as well as the invoice ID and
    ''' IdentificacionBien, so one invoice can appear on several lines, one for each good.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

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

    ' RespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' Result for one received-invoice line, identified by IDFacturaRecibidaType. The error code
    ''' and description are only filled when the reply includes them, and otherwise stay Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Shared by the intra-community and investment goods responses as IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaType

        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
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

    ' IDFacturaRecibidaNombreBCType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Written verbatim. Together with the issuer and date it forms the invoice key sent in the
        ''' payments response.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Kept as a String and written verbatim. No date formatting or parsing happens here, so
        ''' the caller supplies the text in the form the schema expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property

    End Class

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaConsulta1Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This invoice identity includes the issuer block. IDFacturaConsulta2Type has no issuer block,
    ''' so the two cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is a string and is written verbatim, with no conversion from DateTime.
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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is an anonymous paging key for travel agency queries. A null Contraparte leaves the key
    ''' element empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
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

    ' BienDeInversionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/BienDeInversionType.vb
        Public Class BienDeInversionType

            ''' <summary>
            ''' Elements are written in the order the properties are declared below, so moving a
            ''' property changes the element order. A member left at Nothing is left out of the XML, but
            ''' an empty string still produces an empty element.
            ''' </summary>
            Private identificacionBienField As String
            Private fechaInicioUtilizacionField As String
            ''' <summary>
            ''' The caller's decimal separator and precision are sent unchanged.
            ''' </summary>
            Private prorrataAnualDefinitivaField As String
            Private regularizacionAnualDeduccionField As String
            Private identificacionEntregaField As String
            Private regularizacionDeduccionEfectuadaField As String
            Private refExternaField As String
            Private numRegistroAcuerdoFacturacionField As String
            ''' <summary>
            ''' This is a reference type with no Specified flag, so it appears only when it holds an
            ''' object.
            ''' </summary>
            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

            ''' <summary>
            ''' XmlSerializer needs this public parameterless constructor to create instances while
            ''' reading.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()

            End Sub
    #Region "Propiedades extendidas de Engine"
            Public Overloads Property IdentificacionBien() As String
                Get
                    Return Me.identificacionBienField
                End Get
                Set(ByVal Value As String)
                    Me.identificacionBienField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property FechaInicioUtilizacion() As String
                Get
                    Return Me.fechaInicioUtilizacionField
                End Get
                Set(ByVal Value As String)
                    Me.fechaInicioUtilizacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property ProrrataAnualDefinitiva() As String
                Get
                    Return Me.prorrataAnualDefinitivaField
                End Get
                Set(ByVal Value As String)
                    Me.prorrataAnualDefinitivaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property RegularizacionAnualDeduccion() As String
                Get
                    Return Me.regularizacionAnualDeduccionField
                End Get
                Set(ByVal Value As String)
                    Me.regularizacionAnualDeduccionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property IdentificacionEntrega() As String
                Get
                    Return Me.identificacionEntregaField
                End Get
                Set(ByVal Value As String)
                    Me.identificacionEntregaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property RegularizacionDeduccionEfectuada() As String
                Get
                    Return Me.regularizacionDeduccionEfectuadaField
                End Get
                Set(ByVal Value As String)
                    Me.regularizacionDeduccionEfectuadaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property RefExterna() As String
                Get
                    Return Me.refExternaField
                End Get
                Set(ByVal Value As String)
                    Me.refExternaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property NumRegistroAcuerdoFacturacion() As String
                Get
                    Return Me.numRegistroAcuerdoFacturacionField
                End Get
                Set(ByVal Value As String)
                    Me.numRegistroAcuerdoFacturacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal Value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = Value
                End Set
            End Property
    #End Region

        End Class

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' With no Order settings these fields are written in declaration order, so keep it when
        ''' adding or moving members.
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
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' This is the same Specified pairing as CodigoPais. RegPrevioGGEEoREDEMEoCompetencia is
        ''' written only while this flag is True, and reading the element sets it.
        ''' </summary>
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

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored in the XML itself; the serializer links it to RegPrevioGGEEoREDEMEoCompetencia
        ''' by name alone.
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
    End Class

    ' IDFacturaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/IDFacturaRecibidaType.vb
        Public Class IDFacturaRecibidaType

            Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
            ''' <summary>
            ''' The serial number and the date are plain text, and nothing here trims, pads or validates
            ''' them.
            ''' </summary>
            Private numSerieFacturaEmisorField As String
            ''' <summary>
            ''' Left at Nothing, this element is not written at all. An empty string would instead
            ''' produce an empty element.
            ''' </summary>
            Private numSerieFacturaEmisorResumenFinField As String
            Private fechaExpedicionFacturaEmisorField As String

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"
            Public Overloads Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal Value As IDFacturaRecibidaTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal Value As String)
                    Me.numSerieFacturaEmisorField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property NumSerieFacturaEmisorResumenFin() As String
                Get
                    Return Me.numSerieFacturaEmisorResumenFinField
                End Get
                Set(ByVal Value As String)
                    Me.numSerieFacturaEmisorResumenFinField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal Value As String)
                    Me.fechaExpedicionFacturaEmisorField = Value
                End Set
            End Property
    #End Region


        End Class

    ' IDFacturaConsulta2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This invoice identity has only the number and the issue date. Both are strings written as
    ''' given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' IDFacturaExpedidaBCType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCType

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

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaType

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

    ' ClavePaginacionBienType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This paging key repeats the invoice identity and adds IdentificacionBien. Every part is
    ''' written as a string exactly as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is an anonymous type. It maps to the inline complex type of the ClavePaginacion
    ''' element, has no schema type name of its own, and cannot be referenced through xsi:type. It
    ''' holds the paging key for insurance operation queries: a counterparty plus an operation key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' This counterparty is a PersonaFisicaJuridicaType, not the ContraparteConsultaType used
        ''' by the filter itself. A value read from one cannot be assigned to the other directly.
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
        ''' Unlike the filter's ClaveOperacion, this property has no Specified companion. Whether it
        ''' is written depends on the value alone and cannot be switched off with a flag.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ' RespuestaOperacionesSegurosType1: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' TypeName pins the XML type name to RespuestaOperacionesSegurosType. The class name, suffix
    ''' included, can change without altering what is read or written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaOperacionesSegurosType1

        ''' <summary>
        ''' This has the same members as RespuestaCobrosMetalicoType plus ClaveOperacion, placed
        ''' after Contraparte in the output.
        ''' </summary>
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

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' AnonymousType maps this class to the inline type of the PeriodoLiquidacion element. It has
    ''' no schema type name of its own, so it cannot be the target of an xsi:type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' The year is kept as text, and no numeric or length check happens in this class.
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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type for cash lines only.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

    ' RespuestaExpedidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Issued-invoice deletion line, keyed by IDFacturaExpedidaType.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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

    ' RespuestaBienBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Capital-goods deletion line. It reuses IDFacturaComunitariaType for its invoice reference.
    ''' Elements are written in the order PeriodoLiquidacion, IDFactura, IdentificacionBien,
    ''' RefExterna, and then the status fields.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

        ''' <summary>
        ''' IdentificacionBien is plain text with no length or format check here.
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
    End Class

    ' RespuestaComunitariaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Intra-community deletion line. The record is identified by IDFacturaComunitariaType plus
    ''' RefExterna, instead of by period and counterparty.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

        ''' <summary>
        ''' RefExterna is free text with no format rule enforced in this class. Nothing omits the
        ''' element.
        ''' </summary>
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

    ' RespuestaRecibidaBajaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Received-invoice deletion line. It uses IDFacturaRecibidaNombreBCType, the same identifier
    ''' type as RespuestaRecibidaPagoType, so an invoice line and a payment line can carry the same
    ''' identifier.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

    ' RespuestaRecibidaPagoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Payment line. Unlike the other line types it has neither CSV nor RefExterna, so code that
    ''' collects per-line CSVs must not expect one here.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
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
        ''' Error code kept as text. It is the only status detail besides EstadoRegistro and
        ''' DescripcionErrorRegistro, because payment lines carry no CSV.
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

    ' LRFiltroInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroInmueblesAdicionalesType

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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' LRFiltroCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class LRFiltroCobrosType

        ''' <summary>
        ''' Filter for the collections query: the issued-invoice ID plus an optional paging key.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Same Double type as ClavePaginacion in RespuestaConsultaCobrosType.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' On the request side the flag must be set to True for the key to be sent. Left False, the
        ''' filter goes out with IDFactura only, even if ClavePaginacion was assigned.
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

    ' RegistroRespuestaConsultaEmitidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaEmitidasType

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

    	Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
    		Get
    			Return Me.datosDescuadreContraparteField
    		End Get
    		Set
    			Me.datosDescuadreContraparteField = value
    		End Set
    	End Property
    End Class

    ' RegistroRespuestaConsultaRecibidasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RegistroRespuestaConsultaRecibidasType.vb
        Public Class RegistroRespuestaConsultaRecibidasType

            ''' <summary>
            ''' Element order follows the property order below. A member left at Nothing is omitted on
            ''' write, and it stays Nothing when its element is absent on read.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaType
            Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
            Private datosPresentacionField As DatosPresentacion2Type
            Private estadoFacturaField As EstadoFacturaType
            Private datosDescuadreContraparteField As DatosDescuadreContraparteType

            ''' <summary>
            ''' This must stay public and parameterless so that XmlSerializer can create the record
            ''' during reading.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"
            Public Overloads Property IDFactura() As IDFacturaRecibidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal Value As IDFacturaRecibidaType)
                    Me.iDFacturaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
                Get
                    Return Me.datosFacturaRecibidaField
                End Get
                Set(ByVal Value As FacturaRespuestaRecibidaType)
                    Me.datosFacturaRecibidaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal Value As DatosPresentacion2Type)
                    Me.datosPresentacionField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property EstadoFactura() As EstadoFacturaType
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal Value As EstadoFacturaType)
                    Me.estadoFacturaField = Value
                End Set
            End Property


            '''<remarks/>
            Public Overloads Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
                Get
                    Return Me.datosDescuadreContraparteField
                End Get
                Set(ByVal Value As DatosDescuadreContraparteType)
                    Me.datosDescuadreContraparteField = Value
                End Set
            End Property
    #End Region


        End Class

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <summary>
        ''' Only the intra-community and investment goods records carry an invoice identity; the
        ''' other query records here do not.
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

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Unlike the insurance and cash receipt records, payment records hold no status element, only
    ''' the payment and submission data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaPagosType

        Private datosPagoField As DatosPagoCobroType

        Private datosPresentacionField As DatosPresentacion2Type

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

    ' LRFiltroPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroPagosType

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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Additional property records carry no status block either, only the property and submission
    ''' data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Collection records, like payment records, carry no status block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' AnonymousType marks this as an unnamed type nested in its parent element, so the class name
    ''' never appears in the XML. The agency, cash and capital-goods period classes have the same
    ''' shape but are kept separate because each belongs to its own parent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text exactly as received, and nothing here checks that it is
        ''' numeric.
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

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' XmlSerializer writes CodigoPais only while this flag is True, and sets the flag to True
        ''' when it reads the element. A country assigned without also setting CodigoPaisSpecified
        ''' never reaches the XML.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean

        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        Private idField As String

        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set(ByVal value As CountryType2)
                Me.codigoPaisField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it through
        ''' the "Specified" name suffix, so renaming this property or CodigoPais breaks the pairing
        ''' and the country is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaIDTypeType)
                Me.iDTypeField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    ' EstadoRegistroSIIType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' EstadoRegistroSIIType1: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoConDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType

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

    ' TipoSinDesgloseType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/TipoSinDesgloseType.vb
        Public Class TipoSinDesgloseType

            ''' <summary>
            ''' Each part is written only when it is set. If both are Nothing, the DesgloseFactura
            ''' element is written with no content.
            ''' </summary>
            Private sujetaField As SujetaType
            Private noSujetaField As NoSujetaType

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"

            '''<remarks/>
            Public Overloads Property Sujeta() As SujetaType
                Get
                    Return Me.sujetaField
                End Get
                Set(ByVal Value As SujetaType)
                    Me.sujetaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property NoSujeta() As NoSujetaType
                Get
                    Return Me.noSujetaField
                End Get
                Set(ByVal Value As NoSujetaType)
                    Me.noSujetaField = Value
                End Set
            End Property
    #End Region

        End Class

    ' DetalleIVARecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/DetalleIVARecibidaType.vb
        Public Class DetalleIVARecibidaType

            ''' <summary>
            ''' All rates and amounts are strings passed through as assigned. Number format and rounding
            ''' are left to whoever fills them.
            ''' </summary>
            Private tipoImpositivoField As String
            Private baseImponibleField As String
            Private cuotaSoportadaField As String
            Private tipoRecargoEquivalenciaField As String
            Private cuotaRecargoEquivalenciaField As String
            ''' <summary>
            ''' These two are written after the surcharge elements because serialization follows
            ''' declaration order.
            ''' </summary>
            Private porcentCompensacionREAGYPField As String
            ''' <summary>
            ''' The percentage and the amount are independent strings. Nothing here derives the amount
            ''' from the percentage and the base.
            ''' </summary>
            Private importeCompensacionREAGYPField As String

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub

    #Region "Propiedades extendidas de Engine"

            '''<remarks/>
            Public Overloads Property TipoImpositivo() As String
                Get
                    Return Me.tipoImpositivoField
                End Get
                Set(ByVal Value As String)
                    Me.tipoImpositivoField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property BaseImponible() As String
                Get
                    Return Me.baseImponibleField
                End Get
                Set(ByVal Value As String)
                    Me.baseImponibleField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaSoportada() As String
                Get
                    Return Me.cuotaSoportadaField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaSoportadaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property TipoRecargoEquivalencia() As String
                Get
                    Return Me.tipoRecargoEquivalenciaField
                End Get
                Set(ByVal Value As String)
                    Me.tipoRecargoEquivalenciaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaRecargoEquivalencia() As String
                Get
                    Return Me.cuotaRecargoEquivalenciaField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaRecargoEquivalenciaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property PorcentCompensacionREAGYP() As String
                Get
                    Return Me.porcentCompensacionREAGYPField
                End Get
                Set(ByVal Value As String)
                    Me.porcentCompensacionREAGYPField = Value
                End Set
            End Property

            '''<remarks/>
            Public Property ImporteCompensacionREAGYP() As String
                Get
                    Return Me.importeCompensacionREAGYPField
                End Get
                Set(ByVal Value As String)
                    Me.importeCompensacionREAGYPField = Value
                End Set
            End Property
    #End Region

        End Class

    ' DetalleIVARecibida2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/DetalleIVARecibida2Type.vb
        Public Class DetalleIVARecibida2Type

            Private tipoImpositivoField As String
            ''' <summary>
            ''' Base, rate and quotas are separate strings. Nothing here computes one from the others or
            ''' checks that they agree.
            ''' </summary>
            Private baseImponibleField As String
            Private cuotaSoportadaField As String
            ''' <summary>
            ''' The surcharge pair is optional. When both are left at Nothing, neither element is
            ''' written.
            ''' </summary>
            Private tipoRecargoEquivalenciaField As String
            Private cuotaRecargoEquivalenciaField As String

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()

            End Sub

    #Region "Propiedades extendidas de Engine"
            '''<remarks/>
            Public Overloads Property TipoImpositivo() As String
                Get
                    Return Me.tipoImpositivoField
                End Get
                Set(ByVal Value As String)
                    Me.tipoImpositivoField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property BaseImponible() As String
                Get
                    Return Me.baseImponibleField
                End Get
                Set(ByVal Value As String)
                    Me.baseImponibleField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaSoportada() As String
                Get
                    Return Me.cuotaSoportadaField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaSoportadaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property TipoRecargoEquivalencia() As String
                Get
                    Return Me.tipoRecargoEquivalenciaField
                End Get
                Set(ByVal Value As String)
                    Me.tipoRecargoEquivalenciaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaRecargoEquivalencia() As String
                Get
                    Return Me.cuotaRecargoEquivalenciaField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaRecargoEquivalenciaField = Value
                End Set
            End Property


    #End Region
        End Class

    ' RespuestaBienTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.2.vb
    ''' <summary>
    ''' This is the anonymous period type for capital-goods lines, and it is not interchangeable
    ''' with the other PeriodoLiquidacion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienTypePeriodoLiquidacion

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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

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
        ''' This is the same choice as PersonaFisicaJuridicaType.Item. A String becomes NIF, an
        ''' IDOtroType becomes IDOtro, and any other type cannot be serialized.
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

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/ConsultaLR_Gipuzkoa.vb
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.x" & _
        "sd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType, never both; see the attributes on Item.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = Value
            End Set
        End Property

        ''' <summary>
        ''' XML choice between two elements, picked by runtime type. A String is written as NIF, an
        ''' IDOtroType as IDOtro. On reading, the element name decides which of the two is created.
        ''' Assigning any other type makes serialization throw. Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = Value
            End Set
        End Property

    End Class

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the anonymous issuer block: a name plus exactly one of NIF or IDOtro, carried in
    ''' Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Enum OperacionIntracomunitariaTypeTipoOperacion

        A = 0

        B = 1
    End Enum

    ' CountryMiembroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/IDFacturaRecibidaTypeIDEmisorFactura.vb
        Public Class IDFacturaRecibidaTypeIDEmisorFactura

            Private itemField As Object

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"
            ''' <summary>
            ''' The runtime type picks the element: a String is written as NIF and an IDOtroType as
            ''' IDOtro. Any other type makes the serializer throw. On read, the element name decides
            ''' which type is stored.
            ''' </summary>
            <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
             System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
            Public Overloads Property Item() As Object
                Get
                    Return Me.itemField
                End Get
                Set(ByVal Value As Object)
                    Me.itemField = Value
                End Set
            End Property
    #End Region


        End Class

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura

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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/EstructuraConsultaLR.vb
    ''' <summary>
    ''' This is the anonymous issuer block of the capital goods paging key. It takes the same single
    ''' NIF or IDOtro choice in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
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
        ''' This is the same NIF or IDOtro choice as the other issuer types. The element is picked
        ''' by the runtime type of Item, so the reversed attribute order does not change the output.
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

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestaSuministro.vb
    ''' <summary>
    ''' Anonymous period type for capital-goods lines only.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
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

    ' EstadoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaType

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

    ' FacturaRespuestaExpedidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaType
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

    ' DatosDescuadreContraparteType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class DatosDescuadreContraparteType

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

    ' FacturaRespuestaRecibidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/FacturaRespuestaRecibidaType.vb
        Public Class FacturaRespuestaRecibidaType
            Inherits FacturaRespuestaType

            ''' <summary>
            ''' Left at Nothing, the whole breakdown is omitted rather than written empty.
            ''' </summary>
            Private desgloseFacturaField As DesgloseFacturaRecibidasType
            Private contraparteField As PersonaFisicaJuridicaType
            Private fechaRegContableField As String
            ''' <summary>
            ''' This is text passed through unchanged. Nothing here derives it from the VAT breakdown or
            ''' checks it against the breakdown.
            ''' </summary>
            Private cuotaDeducibleField As String
            ''' <summary>
            ''' Pagos uses the same FacturaARType that the supplier-reported type uses for Cobros.
            ''' </summary>
            Private pagosField As FacturaARType

            <System.Diagnostics.DebuggerNonUserCodeAttribute()>
            Public Sub New()
                MyBase.New()
            End Sub
    #Region "Propiedades extendidas de Engine"

            Public Overloads Property DesgloseFactura() As DesgloseFacturaRecibidasType
                Get
                    Return Me.desgloseFacturaField
                End Get
                Set(ByVal Value As DesgloseFacturaRecibidasType)
                    Me.desgloseFacturaField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property Contraparte() As PersonaFisicaJuridicaType
                Get
                    Return Me.contraparteField
                End Get
                Set(ByVal Value As PersonaFisicaJuridicaType)
                    Me.contraparteField = Value
                End Set
            End Property


            '''<remarks/>
            Public Overloads Property FechaRegContable() As String
                Get
                    Return Me.fechaRegContableField
                End Get
                Set(ByVal Value As String)
                    Me.fechaRegContableField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property CuotaDeducible() As String
                Get
                    Return Me.cuotaDeducibleField
                End Get
                Set(ByVal Value As String)
                    Me.cuotaDeducibleField = Value
                End Set
            End Property

            '''<remarks/>
            Public Overloads Property Pagos() As FacturaARType
                Get
                    Return Me.pagosField
                End Get
                Set(ByVal Value As FacturaARType)
                    Me.pagosField = Value
                End Set
            End Property

    #End Region


        End Class

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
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

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/RespuestasConsultaGipuzkoa.vb
    ''' <summary>
    ''' Payment records (DatosPago) and collection records (DatosCobro) both use this type, so a
    ''' change here alters both query responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class DatosPagoCobroType

        ''' <summary>
        ''' Date and amount are plain strings. They are written exactly as set and read back
        ''' unparsed, so any format check falls to the caller.
        ''' </summary>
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

    ' PersonaFisicaJuridicaIDTypeType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType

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

    ' NoSujetaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType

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

    ' SujetaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType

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

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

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

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SujetaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType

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

    ' SujetaTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaTypeNoExenta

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

    ' DetalleExentaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType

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

    ' SujetaPrestacionTypeNoExenta: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionTypeNoExenta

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

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType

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

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/gipuzkoa/SIIFacturasEmitidasGipuzkoaOms.Designer.vb
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaPrestacionType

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

    ' SuministroLRCobrosMetalicoCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRCobrosMetalico)
    Public Delegate Sub SuministroLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRCobrosMetalicoCompletedEventArgs)

    Public Class SuministroLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRIMetalicoType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRIMetalicoType)
            End Get
        End Property
    End Class

    ' AnulacionLRCobrosMetalicoCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRCobrosMetalico)
    Public Delegate Sub AnulacionLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRCobrosMetalicoCompletedEventArgs)

    Public Class AnulacionLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaIMetalicoType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaIMetalicoType)
            End Get
        End Property
    End Class

    ' ConsultaLRCobrosMetalicoCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRCobrosMetalico)
    Public Delegate Sub ConsultaLRCobrosMetalicoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRCobrosMetalicoCompletedEventArgs)

    Public Class ConsultaLRCobrosMetalicoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRCobrosMetalicoType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRCobrosMetalicoType)
            End Get
        End Property
    End Class

    ' SuministroLRAgenciasViajesCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRAgenciasViajes)
    Public Delegate Sub SuministroLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRAgenciasViajesCompletedEventArgs)

    Public Class SuministroLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRAgenciasViajesType)
            End Get
        End Property
    End Class

    ' AnulacionLRAgenciasViajesCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRAgenciasViajes)
    Public Delegate Sub AnulacionLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRAgenciasViajesCompletedEventArgs)

    Public Class AnulacionLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaAgenciasViajesType)
            End Get
        End Property
    End Class

    ' ConsultaLRAgenciasViajesCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRAgenciasViajes)
    Public Delegate Sub ConsultaLRAgenciasViajesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRAgenciasViajesCompletedEventArgs)

    Public Class ConsultaLRAgenciasViajesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRAgenciasViajesType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRAgenciasViajesType)
            End Get
        End Property
    End Class

    ' SuministroLROperacionesSegurosCompletedEventHandler (written: the completion handler and result of siiService.SuministroLROperacionesSeguros)
    Public Delegate Sub SuministroLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLROperacionesSegurosCompletedEventArgs)

    Public Class SuministroLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLROperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLROperacionesSegurosType)
            End Get
        End Property
    End Class

    ' AnulacionLROperacionesSegurosCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLROperacionesSeguros)
    Public Delegate Sub AnulacionLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLROperacionesSegurosCompletedEventArgs)

    Public Class AnulacionLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaOperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaOperacionesSegurosType)
            End Get
        End Property
    End Class

    ' ConsultaLROperacionesSegurosCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLROperacionesSeguros)
    Public Delegate Sub ConsultaLROperacionesSegurosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLROperacionesSegurosCompletedEventArgs)

    Public Class ConsultaLROperacionesSegurosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLROperacionesSegurosType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLROperacionesSegurosType)
            End Get
        End Property
    End Class

End Namespace
