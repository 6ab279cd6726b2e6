Option Strict Off
Option Explicit On

' The araba agency's contract (OpTrascendenciaTributaria) that the SII screens (055) call: its proxy and the types
' it sends and receives, one copy each, taken from the web-reference copies of this contract
' (the araba sub-folder and the regional parts).
Namespace OpTrascendenciaTributaria.araba

    ' siiService: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/siiService.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://sii.araba.eus/documentos/SuministroOpTrascendTribu.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Holds one completion callback per operation, left Nothing until the first asynchronous
        ''' call of that operation. The XmlInclude list on the class makes those types known to the
        ''' serializer for every operation.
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
        ''' True once the caller has set UseDefaultCredentials, or when the settings address was not
        ''' local. While it is False, the Url setter may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The address is read from application settings once, at construction. This assignment
            ' goes through the shadowing setter while the flag still holds its default False.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_OpTranscendenciaTributaria_araba_siiService
            ' A local service gets the caller's default credentials, and the flag stays False so
            ' that pointing Url at a remote host later switches them off again. For any other
            ' address the flag becomes True, which stops the Url setter from ever changing
            ' credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows, not Overrides, so the credential handling here runs only when Url is set
        ''' through a siiService reference. Setting it through a SoapHttpClientProtocol reference
        ''' goes straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old address is read from MyBase.Url before the assignment below, so the test
                ' compares the old address with the new one. Moving the assignment first would
                ' compare the new address with itself. Default credentials are switched off only
                ' when leaving a local address for a remote one and nobody has set
                ' UseDefaultCredentials. AndAlso stops before value is parsed unless the first two
                ' tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' The same Shadows rule as Url applies. Any set here, True or False, marks the choice as
        ''' explicit, so later Url changes leave credentials alone.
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
        ''' With Bare parameter style the single argument is serialized as the whole SOAP body
        ''' element. The element names and namespaces on the parameter and on the return value must
        ''' therefore match the service schema exactly. The empty first argument sends an empty
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRIMetalicoType
            ' Invoke returns the response values in order, and the single Bare return is element
            ' 0. A SOAP fault raises a SoapException here instead of returning.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1})
            Return CType(results(0),RespuestaLRIMetalicoType)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be told apart from another pending call
        ''' that also used Nothing.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico)
            Me.SuministroLRCobrosMetalicoAsync(SuministroLRCobrosMetalico1, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed back in the completion event and is the key CancelAsync uses. Calls
        ''' running at the same time need distinct userState values.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosMetalicoAsync(ByVal SuministroLRCobrosMetalico1 As SuministroLRCobrosMetalico, ByVal userState As Object)
            ' The callback delegate is created on first use and reused by every later asynchronous
            ' call of this operation.
            If (Me.SuministroLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosMetalicoOperationCompleted = AddressOf Me.OnSuministroLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRCobrosMetalico", New Object() {SuministroLRCobrosMetalico1}, Me.SuministroLRCobrosMetalicoOperationCompleted, userState)
        End Sub

        Private Sub OnSuministroLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' SuministroLRCobrosMetalicoCompletedEvent is the backing delegate VB declares for the
            ' event. When no handler is attached it is Nothing, and the result of the call is
            ' dropped without building event arguments.
            If (Not (Me.SuministroLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands the callback registered below an InvokeCompletedEventArgs
                ' boxed as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so handlers must check them
                ' before reading the result.
                RaiseEvent SuministroLRCobrosMetalicoCompleted(Me, New SuministroLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This parameter attribute names no element, so the serializer uses the parameter name
        ''' BajaLRCobrosMetalico as the body element. Renaming the parameter changes what is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaIMetalicoType
            Dim results() As Object = Me.Invoke("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico})
            Return CType(results(0),RespuestaLRBajaIMetalicoType)
        End Function

        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico)
            Me.AnulacionLRCobrosMetalicoAsync(BajaLRCobrosMetalico, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRCobrosMetalicoAsync(ByVal BajaLRCobrosMetalico As BajaLRCobrosMetalico, ByVal userState As Object)
            ' The callback is created once and reused, as for the submit operation.
            If (Me.AnulacionLRCobrosMetalicoOperationCompleted Is Nothing) Then
                Me.AnulacionLRCobrosMetalicoOperationCompleted = AddressOf Me.OnAnulacionLRCobrosMetalicoOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRCobrosMetalico", New Object() {BajaLRCobrosMetalico}, Me.AnulacionLRCobrosMetalicoOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRCobrosMetalicoOperationCompleted(ByVal arg As Object)
            ' As in the submit callback, nothing is raised and the result is dropped when no
            ' handler is attached.
            If (Not (Me.AnulacionLRCobrosMetalicoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRCobrosMetalicoCompleted(Me, New AnulacionLRCobrosMetalicoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Query requests use the ConsultaLR namespace and answers use the RespuestaConsultaLR
        ''' namespace, unlike the submit and cancel operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosMetalico(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRCobrosMetalico1 As LRConsultaCobrosMetalicoType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRCobrosMetalico", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRCobrosMetalicoType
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
        ''' Travel agency submission follows the same Bare rules as SuministroLRCobrosMetalico. The
        ''' request and response element names below are what the service matches on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("SuministroLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLRAgenciasViajes1 As SuministroLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRAgenciasViajesType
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
        ''' The body element name comes from the parameter name BajaLRAgenciasViajes, as in
        ''' AnulacionLRCobrosMetalico.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLRAgenciasViajes As BajaLRAgenciasViajes) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaAgenciasViajesType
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRAgenciasViajes(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLRAgenciasViajes1 As LRConsultaAgenciasViajesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRAgenciasViajes", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLRAgenciasViajesType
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
        ''' Insurance submission follows the same Bare rules, with its own request and response
        ''' element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("SuministroLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal SuministroLROperacionesSeguros1 As SuministroLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLROperacionesSegurosType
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
        ''' The body element name comes from the parameter name BajaLROperacionesSeguros, as in
        ''' AnulacionLRCobrosMetalico.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> ByVal BajaLROperacionesSeguros As BajaLROperacionesSeguros) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaOperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> RespuestaLRBajaOperacionesSegurosType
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLROperacionesSeguros(<System.Xml.Serialization.XmlElementAttribute("ConsultaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> ByVal ConsultaLROperacionesSeguros1 As LRConsultaLROperacionesSegurosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLROperacionesSeguros", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaLROperacionesSegurosType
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
        ''' Cancels the pending call started with this same userState, and its completion event then
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string means there is no address, which is treated as not local
            ' rather than parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception surfaces from the constructor of this class and from any Url
            ' assignment that reaches this check.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the host name localhost, in any letter case, on a port of 1024 or more counts
            ' as local. For example, localhost on port 8080 is local. Localhost on the default
            ' port 80 is not, and neither is a numeric loopback host on port 8080.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' SuministroLRCobrosMetalico: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class SuministroLRCobrosMetalico
      Inherits SuministroInformacion

      Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType

      ''' <summary>
      ''' No wrapper element is used, so each array entry is written as its own
      ''' RegistroLRCobrosMetalico sibling element. A Nothing or empty array writes no entries. The
      ''' serializer writes the members inherited from SuministroInformacion before this one.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")>
      Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
        Get
          Return Me.registroLRCobrosMetalicoField
        End Get
        Set(value As LRCobrosMetalicoType())
          Me.registroLRCobrosMetalicoField = value
        End Set
      End Property

    End Class

    ' BajaLRCobrosMetalico: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Cancellation request for cash-collection records. It derives from SuministroInformacionBaja
    ''' rather than from SuministroInformacion as the submission classes do. Being anonymous, its
    ''' element name comes from wherever it is used, not from the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRConsultaCobrosMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' SuministroLROperacionesSeguros: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Submission request for insurance records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' RespuestaLRAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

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

    ' FacturaRespuestaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType))>  _
    Partial Public Class FacturaRespuestaType

        ''' <summary>
        ''' The XmlInclude list on this class names every subclass the serializer may meet where
        ''' this base type is declared. A subclass missing from the list makes serialization throw,
        ''' and listed ones are tagged with xsi:type. TipoFacturaField and
        ''' ClaveRegimenEspecialOTrascendencia have no Specified flag, so they are always written.
        ''' If never assigned, they go out as their enum's zero member.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer writes TipoRectificativa only while this flag is True. When reading, it
        ''' sets the flag to True if the element is present. An enum can't be Nothing, so this flag
        ''' is the only way to tell an absent element from the enum's zero member.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Serialized as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per
        ''' entry. Nothing omits the wrapper, but an empty array still writes an empty wrapper, so
        ''' leave it Nothing when there are no entries. With IsNullable False, Nothing entries
        ''' inside the array are skipped rather than written as nil.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Same wrapper rules as FacturasAgrupadas, with IDFacturaRectificada items. Both lists use
        ''' IDFacturaARType, which carries only a series number and an issue date, not the issuer.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Each additional key has its own Specified flag, and each is written only while its flag
        ''' is True. Nothing here prevents setting key 2 without key 1.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier can't, so the property name
        ''' differs from it. Matching uses only the attribute string. Renaming the property leaves
        ''' the XML unchanged, but editing the string changes the element name that is read and
        ''' written.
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
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                ' On a deserialized record, check TipoRectificativaSpecified before using this
                ' value. When the element was absent, the field still holds the enum's zero
                ' member.
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                ' Assigning a value here does not set TipoRectificativaSpecified. Set both, or the
                ' value is silently left out of the XML.
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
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
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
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
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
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

    ' RespuestaConsultaLRAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Same unwrapped repetition as the other reply arrays. An empty result can leave this as
        ''' Nothing.
        ''' </summary>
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

    ' RespuestaLRIMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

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

    ' FacturaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' The XmlInclude attributes let XmlSerializer accept FacturaRecibidaType and
    ''' FacturaExpedidaType wherever a FacturaType is declared, and write xsi:type to name the
    ''' actual class. A new subclass without its own XmlInclude here makes serialization through a
    ''' FacturaType-typed member throw InvalidOperationException. FacturaType is not MustInherit, so
    ''' a plain instance serializes with only these elements.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)), System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' This is the companion flag for tipoRectificativaField. The serializer writes
        ''' TipoRectificativa only when the flag is True, and sets it to True when the element is
        ''' read.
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
        ''' TipoFactura has no Specified flag, so no flag can suppress it. It is written whenever it
        ''' holds a value. If it is a value type and was never assigned, its default goes out
        ''' instead of nothing.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning TipoRectificativa alone does not put it in the XML. TipoRectificativaSpecified
        ''' must also be True, or the value is dropped without any error.
        ''' </summary>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' TipoRectificativa only by the name pattern &lt;Property&gt;Specified. Renaming either
        ''' property breaks the pairing, and then the element is never suppressed.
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
        ''' Writes a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per item. Nothing
        ''' omits the wrapper, while an empty array writes an empty wrapper element. Because
        ''' IsNullable is False, Nothing entries inside the array are skipped rather than written as
        ''' xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same array rules as FacturasAgrupadas, with IDFacturaRectificada as the item
        ''' name. Both lists use IDFacturaARType, so one identifier object fits either list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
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
        ''' Kept as text and sent unchanged, like FechaRegContable. This class applies no date
        ''' format.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The principal key has no Specified flag, while Adicional1 and Adicional2 do. So only the
        ''' two additional keys can be left out by a flag.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Adicional1 and Adicional2 are controlled independently. Each is written only when its
        ''' own Specified flag is True, so Adicional2 can be sent without Adicional1.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        ''' ImporteTotal and BaseImponibleACoste are sent verbatim as text. Their format is whatever
        ''' the caller put in, and Nothing omits the element.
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
        ''' The XML name contains dots, which a VB identifier cannot, so the name is fixed here.
        ''' Renaming the property leaves "FacturaSimplificadaArticulos7.2_7.3" unchanged on the
        ''' wire. Editing this string changes both what is sent and what is matched when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Macrodato is the last FacturaType element, so it appears just before the subclass
        ''' elements. It is written only when MacrodatoSpecified is True.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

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

    ' RespuestaLRBajaAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' RespuestaComunAltaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' The XmlInclude list names every subclass the serializer may meet where this base type is
    ''' declared. Serializing a subclass that is missing from the list, or reading one through a
    ''' base-typed member, throws InvalidOperationException. A new response list type must therefore
    ''' be added here as well as declared below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType))>  _
    Public Class RespuestaComunAltaType

        ''' <summary>
        ''' These base members are written before the RespuestaLinea elements of any subclass,
        ''' because the serializer emits inherited members first. A response always has this header
        ''' part followed by its lines.
        ''' </summary>
        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSii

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

        Public Property Cabecera() As CabeceraSii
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

    ' RegistroSii: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Public Class RegistroSii

        ''' <summary>
        ''' Base of every filter, submission and cancellation record. A derived object held in a
        ''' RegistroSii-typed member is written with xsi:type, and only types listed in the
        ''' XmlInclude attributes above can be written that way. Adding a subclass without listing
        ''' it there makes serialization throw. The liquidation period declared here is written
        ''' before the subclass elements.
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

    ' BajaLRAgenciasViajes: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Cancellation request for travel-agency records, on the SuministroInformacionBaja base like
    ''' the cash-collection cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRConsultaAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Each query class pairs ConsultaInformacion with exactly one filter type. The filter property
    ''' is typed to that one class, so a filter meant for a different register cannot be assigned
    ''' here. All the query classes share the ConsultaLR namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' RespuestaConsultaLROperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Entries are repeated RegistroRespuestaConsultaLROperacionesSeguros elements with no
        ''' wrapper. The element name differs from the element type's name, so renaming either side
        ''' breaks reading.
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

    ' SuministroInformacionBaja: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' Holds only the header, in the SuministroInformacion.xsd namespace like CabeceraSiiBaja
        ''' itself.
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

    ' RespuestaConsultaLRCobrosMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Same unwrapped repetition. An empty result can leave this as Nothing.
        ''' </summary>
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

    ' RespuestaLRBajaOperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' System.Xml.Serialization.XmlElementAttribute("RespuestaLinea") writes each item as a repeated RespuestaLinea element
        ''' directly under the reply, with no wrapping list element. Renaming the element here
        ''' breaks reading of every line. The array stays Nothing until it is assigned, so check for
        ''' Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                ' Returns the stored array itself, not a copy, so changes made to its items
                ' through this reference show in this object.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ' RespuestaLRBajaIMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' LRConsultaLROperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The filter type derives from RegistroSii, so the members of that base are written before
        ''' the members declared in the filter.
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

    ' RespuestaComunBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType))>  _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Shared header of every deregistration reply; each derived type adds only its
        ''' RespuestaLinea array. The XmlInclude list above is what lets the serializer handle those
        ''' derived types wherever this base type is expected. A new derived reply type needs its
        ''' own entry there, or writing it through a base-typed member throws at run time.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' DatosPresentacionType and CabeceraSiiBaja are declared in the SuministroInformacion.xsd
        ''' namespace, not this reply namespace. Their child elements are therefore matched in that
        ''' namespace. Changing either namespace string leaves those children unmatched: the
        ''' serializer skips unknown elements and the properties stay unset without any error.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' EstadoEnvio covers the whole submission, while EstadoRegistro on each line covers that
        ''' line alone. Nothing in these classes derives one from the other, so read both.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        '''<remarks/>
        Public Property CSV() As String
            Get
                ' This CSV belongs to the whole reply. Each line object carries its own separate
                ' CSV.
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

    ' ConsultaInformacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType))>  _
    Partial Public Class ConsultaInformacion

        ''' <summary>
        ''' Every request and reply class here derives from this one. The XmlInclude list on the
        ''' class is what lets XmlSerializer write a derived instance held as ConsultaInformacion,
        ''' tagged with xsi:type. A new subclass that is left off that list throws
        ''' InvalidOperationException when it is serialized through a base-typed reference.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        '''<comentarios/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ' RespuestaLROperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' No wrapper element is used: each line is a repeated sibling RespuestaLinea element
        ''' directly under the response. A Nothing array writes no elements. The field is never
        ''' initialised here, so callers must check for Nothing before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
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

    ' SuministroInformacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Base of the submission requests below. It holds only the header; each subclass adds its own
    ''' array of records, written after Cabecera.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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

    ' SuministroLRAgenciasViajes: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Submission request for travel-agency records, built on the same header base as the other
    ''' submission classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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

    ' LRCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class LRCobrosMetalicoType
      Inherits RegistroSii

      Private contraparteField As PersonaFisicaJuridicaType

      Private importeTotalField As String

      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      ''' <summary>
      ''' The amount is held as text and written exactly as set, with no numeric conversion. The
      ''' caller must format it: a value set as "1500.00" is sent as 1500.00.
      ''' </summary>
      Public Property ImporteTotal() As String
        Get
          Return Me.importeTotalField
        End Get
        Set(value As String)
          Me.importeTotalField = value
        End Set
      End Property

      ''' <summary>
      ''' If this is left as Nothing, the EntidadSucedida element is omitted.
      ''' </summary>
      Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
          Return Me.entidadSucedidaField
        End Get
        Set(value As PersonaFisicaJuridicaUnicaESType)
          Me.entidadSucedidaField = value
        End Set
      End Property

    End Class

    ' LRBajaCobrosMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Adds only Contraparte to what RegistroSii carries. XmlSerializer writes the inherited
    ''' RegistroSii elements before the ones declared here, so base-class elements always come first
    ''' in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRFiltroCobrosMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for cash collection records. It has the same shape as the travel agency filter
        ''' except for the modification element name.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Paired by name with CobroModificado in the same way as RegistroModificadoSpecified.
        ''' CobroModificado is written only while this is True.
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

    ' LROperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Registration of an insurance operation.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Written exactly as the string is set, so the caller must supply the number format. For
        ''' example, 1234.56D.ToString("0.00", CultureInfo.InvariantCulture) gives "1234.56".
        ''' Formatting under a culture that uses a decimal comma would give "1234,56" instead.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional. Nothing leaves the element out of the record.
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

    ' RespuestaAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Response line for a travel-agency record. Unlike the invoice lines it has no IDFactura or
    ''' RefExterna; PeriodoLiquidacion and Contraparte are the only identifying data it returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' The serializer writes elements in the order the properties are declared in this class.
        ''' Reordering the properties therefore reorders the elements in the output; the same holds
        ''' for every class in this file.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV is present on every line as well as on the response header in
        ''' RespuestaComunAltaType. The two are separate values and are read from different
        ''' elements.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' A nested object, not a flag: test for Nothing before reading its state or error code.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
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
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' FacturaRespuestaExpedidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Each optional enum member below has a Specified partner that must be set for it to be
    ''' written. Contraparte, TipoDesglose and Cobros are reference types and are omitted only when
    ''' Nothing.
    ''' </summary>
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

        ''' <summary>
        ''' The schema element name contains dots, which a Visual Basic identifier cannot hold, so
        ''' the wire name comes only from this string. Renaming the property is harmless, but
        ''' editing the string stops the element from matching.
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

    ' ClaveTipoFacturaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoRectificativaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SimplificadaCualificadaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum SimplificadaCualificadaType

        S

        N
    End Enum

    ' FacturaRespuestaInformadaClienteType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' XmlSerializer writes the elements of FacturaRespuestaType before the ones declared here, so
    ''' these always follow the inherited ones in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This element takes the RespuestaConsultaLR namespace from the containing class, whatever
        ''' namespace DesgloseFacturaRecibidasType declares for its own children.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The accounting date is a string written verbatim, without any date conversion.
        ''' </summary>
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

    ' MacrodatoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum MacrodatoType

        S

        N
    End Enum

    ' IDFacturaARType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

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
    End Class

    ' PersonaFisicaJuridicaUnicaESType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class PersonaFisicaJuridicaUnicaESType

      Private nombreRazonField As String

      Private nIFField As String

      Public Property NombreRazon() As String
        Get
          Return Me.nombreRazonField
        End Get
        Set(value As String)
          Me.nombreRazonField = value
        End Set
      End Property

      Public Property NIF() As String
        Get
          Return Me.nIFField
        End Get
        Set(value As String)
          Me.nIFField = value
        End Set
      End Property

    End Class

    ' FacturaRespuestaRecibidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Members inherited from FacturaRespuestaType are written before this class's own, so
        ''' these elements follow them in the XML.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' CuotaDeducible is separate text. Nothing here derives it from or checks it against the
        ''' DesgloseFactura entries.
        ''' </summary>
        Private cuotaDeducibleField As String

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

    ' FacturaRespuestaInformadaProveedorType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' DetalleInmueble entries follow the same wrapper rules as FacturasAgrupadas. An empty
        ''' array writes an empty DatosInmueble element.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Each enum member of this class is written only while its own Specified flag is True.
        ''' EmitidaPorTercerosODestinatario and the gas-market member share a type but not a flag.
        ''' </summary>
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
        ''' TipoDesglose and Cobros have no Specified flag. Each is omitted only when it is Nothing.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                ' The element name in the attribute is matched character for character, including
                ' its dots and spelling. Renaming the property doesn't affect the XML, but editing
                ' the string does.
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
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

    ' RegPrevioGGEEoREDEMEoCompetenciaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum RegPrevioGGEEoREDEMEoCompetenciaType

        S

        N
    End Enum

    ' DesgloseRectificacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        '''<remarks/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ' IdOperacionesTrascendenciaTributariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' RespuestaConsultaLRFacturasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' This type is declared anonymous, so it maps to the inline type of the PeriodoLiquidacion
        ''' element. It can't be sent under its own name or used as an xsi:type.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Shared by every invoice-book reply subclass. Being an enum with no Specified flag, it is
        ''' always written when one of them is serialized.
        ''' </summary>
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

    ' RegistroRespuestaConsultaAgenciasViajesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RegistroRespuestaConsultaAgenciasViajesType.vb
    Public Class RegistroRespuestaConsultaAgenciasViajesType

      ''' <summary>
      ''' Travel-agency data reuses RespuestaCobrosMetalicoType. It therefore has the same
      ''' Contraparte, ImporteTotal and EntidadSucedida elements as a cash-receipt response, and a
      ''' change to that type changes both.
      ''' </summary>
      Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoAgenciasViajesField As EstadoFactura2Type

      Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
          Return Me.datosAgenciasViajesField
        End Get
        Set(value As RespuestaCobrosMetalicoType)
          Me.datosAgenciasViajesField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
          Return Me.estadoAgenciasViajesField
        End Get
        Set(value As EstadoFactura2Type)
          Me.estadoAgenciasViajesField = value
        End Set
      End Property

    End Class

    ' RespuestaMetalicoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Response line for a cash-collection record. Like the travel-agency line, it is identified
    ''' only by PeriodoLiquidacion and Contraparte, with no invoice identifier or RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' FacturaExpedidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Every FacturaType element comes first, then DatosInmueble through TipoDesglose in
    ''' declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.FacturaType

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
        ''' Writes a DatosInmueble wrapper with one DetalleInmueble child per item. Nothing omits
        ''' the wrapper, an empty array writes it empty, and Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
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

        ''' <summary>
        ''' This property and FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas share
        ''' EmitidaPorTercerosType but have separate Specified flags. Setting one flag never emits
        ''' the other element.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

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

        ''' <summary>
        ''' VariosDestinatarios, Cupon and FacturaSinIdentifDestinatarioAritculo61d each need their
        ''' own Specified flag set to True, or the assigned value is dropped.
        ''' </summary>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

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
        ''' The element name is fixed here because of the dots. The spelling "Aritculo" is part of
        ''' the name that is written and matched, so correcting it here changes the XML. Renaming
        ''' only the property does not change the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Contraparte is declared on both subclasses rather than on FacturaType. Here it is
        ''' written after the inmueble, third-party and destinatario elements and before
        ''' TipoDesglose.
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
        ''' TipoDesglose has no Specified flag. It is written whenever it is not Nothing, and its
        ''' content comes from FacturaExpedidaTypeTipoDesglose.Item.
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

    ' FacturaRecibidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Output order is every FacturaType element first (TipoFactura through Macrodato), then
    ''' DesgloseFactura, Contraparte, FechaRegContable and CuotaDeducible. Both this class and
    ''' FacturaType use SuministroInformacion, so the inherited and the local elements share one
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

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

        ''' <summary>
        ''' Kept as text and sent unchanged. No date parsing or formatting happens here, so the
        ''' caller supplies the exact text form.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent verbatim like the other amount strings. Nothing omits the element.
        ''' </summary>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' One result line of a travel-agency deregistration. The line is identified by period and
        ''' counterparty, not by an invoice ID as the invoice reply lines are.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' xs:integer has no upper bound, so the code is held as String rather than a fixed-size
        ''' number that could overflow. A missing element leaves Nothing, which stays distinct from
        ''' a code of zero. Compare it as text, or parse it into a type wide enough for the values
        ''' you expect.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Per-line verification code, set independently of the CSV on the reply header.
        ''' </summary>
        Private cSVField As String

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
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
                ' The setters perform no validation: any value, including Nothing, is stored as
                ' given. A reference member left as Nothing is omitted when the object is written.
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
    End Class

    ' RespuestaLROComunitariasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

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

    ' CabeceraSii: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' The same header type is used by SuministroInformacion on requests and by
    ''' RespuestaComunAltaType on responses. A change to its members alters both the outgoing and
    ''' the incoming message shape at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSii

        Private iDVersionSiiField As VersionSiiType

        Private titularField As PersonaFisicaJuridicaESType

        Private tipoComunicacionField As ClaveTipoComunicacionType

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

        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    ' RespuestaLRFEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Public Enum EstadoEnvioType

        Correcto

        ParcialmenteCorrecto

        Incorrecto
    End Enum

    ' RespuestaLRBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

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

    ' DatosPresentacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' Both values are kept as raw text. NIFPresentador is not checked, and
        ''' TimestampPresentacion is not parsed into a date, so any format conversion or time-zone
        ''' handling falls to the caller.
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

    ' RespuestaLRFRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Repeated RespuestaLinea siblings with no container element; check for Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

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

    ' LRBajaBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Uses the same IDFacturaComunitariaType as LRBienesInversionType.IDFactura. An identifier
    ''' object built for one record fits the other's property type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaBienesInversionType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        ''' <summary>
        ''' IDFactura is written before IdentificacionBien and RefExterna because of declaration
        ''' order.
        ''' </summary>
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

    ' LRFiltroRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for received invoices. It has two optional value filters, FacturaModificada and
        ''' EstadoCuadre, and each is gated by its own Specified flag.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Reconciliation date range. It reuses the presentation range type, so it has the same
        ''' unchecked string format.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is written only while this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' EstadoCuadre is written only while this is True. Setting EstadoCuadre without this flag
        ''' sends no reconciliation state criterion.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Received invoices are paged by their own key type, which is not the issued invoice key
        ''' type.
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

    ' LRFiltroAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for travel agency records. Reference properties left as Nothing are omitted from
        ''' the XML, so an unset criterion is simply absent from the request.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' XmlSerializer pairs this flag with RegistroModificado by the "Specified" suffix.
        ''' RegistroModificado is written only while the flag is True. On reading, the flag is set
        ''' True when the element is present. Assigning RegistroModificado alone does not set the
        ''' flag. Renaming either property breaks the pairing without any error, and the element
        ''' then always appears.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Paging key specific to this filter. Each filter has its own key class, so keys cannot be
        ''' moved between filters.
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

    ' LRBajaAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Has the same members as LRBajaCobrosMetalicoType. It stays a separate class because the
    ''' class name is the XML type name in the SuministroLR namespace. XmlType sets no TypeName, so
    ''' merging the two classes would change what is written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRBajaRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' The key type here is IDFacturaRecibidaNombreBCType, which differs from IDFacturaRecibidaType
    ''' used by LRFacturasRecibidasType.IDFactura. The property types are not the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBienesInversionType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

        ''' <summary>
        ''' A single object, not an array, so each record holds at most one BienesInversion element.
        ''' </summary>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ' LROperacionIntracomunitariaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Registration of an intra-community operation. It carries the invoice id, the counterpart
        ''' and the operation details, and each unset part is omitted.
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

    ' LRFacturasRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' This class is in the SuministroLR namespace, but FacturaRecibidaType is in
    ''' SuministroInformacion. XmlSerializer qualifies each element by the namespace of the class
    ''' that declares it. So IDFactura and the FacturaRecibida element itself are
    ''' SuministroLR-qualified, while the children of FacturaRecibida are
    ''' SuministroInformacion-qualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRFacturasRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRBajaRegistroLROperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Cancellation of an insurance operation record, identified by counterpart plus operation
        ''' key rather than by invoice.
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

    ' LRBajaOperacionIntracomunitariaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Cancellation of an intra-community operation, identified by the same invoice identifier
        ''' type used to register it. Its Namespace is the submission schema, not the query schema.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text written as given. Nothing omits it.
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

    ' LRFiltroEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for issued invoices. The invoice criterion has no issuer fields, so Contraparte
        ''' is the only way to narrow by the other party.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is written only while this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' EstadoCuadre is written only while this is True.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Issued invoices are paged by their own key type, which is not the received invoice key
        ''' type.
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

    ' RegistroSiiPeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Kept as a string, so the year is written exactly as set and nothing checks its format.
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

    ' LRfacturasEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' XmlType sets no TypeName, so the lower-case "f" in the class name is part of the XML type
    ''' name. Changing the class name's casing changes that name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRfacturasEmitidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRFiltroDetOperIntracomunitariasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for intra-community operation details. The invoice criterion names the issuer,
        ''' series number and issue date.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Gates FacturaModificada. The element is written only while this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The paging key uses the same invoice identifier type that
        ''' LRBajaOperacionIntracomunitariaType uses to name the record it cancels.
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

    ' LRAgenciasViajesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' Elements are written in the order the properties are declared, after the RegistroSii
    ''' members. Moving ImporteTotal above Contraparte would change the element order on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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
        ''' Sent exactly as stored. This class does no number parsing, rounding or culture
        ''' formatting, so the caller decides the decimal separator and the digits. A value of
        ''' Nothing leaves the element out.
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

    ' LRFiltroBienInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Filter for investment goods records. It can narrow by invoice and additionally by
        ''' IdentificacionBien.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Gates FacturaModificada. The element is written only while this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private identificacionBienField As String

        ''' <summary>
        ''' Paging key that adds IdentificacionBien to the invoice identity. Several goods rows can
        ''' therefore sit under one invoice and still have distinct keys.
        ''' </summary>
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

    ' LRBajaExpedidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' The key type is IDFacturaExpedidaBCType, which differs from IDFacturaExpedidaType used by
    ''' LRfacturasEmitidasType.IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaExpedidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.RegistroSii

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

    ' LRFiltroOperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Nothing leaves Contraparte out of the filter.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' ClaveOperacion is an enum and its zero value is also a real member. The request filters
        ''' on it only when this flag is True.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing leaves the date-range element out. Any instance is written with whatever bounds
        ''' it holds.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Only while this flag is True is OperacionModificada written. Otherwise the filter does
        ''' not restrict on it.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' This key is an object, not a Double, so it needs no Specified flag: Nothing leaves it
        ''' out, and any instance is written.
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

    ' RegistroRespuestaConsultaOperacionesSegurosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesSeguros.vb
    Public Class RegistroRespuestaConsultaOperacionesSegurosType

      Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoOperacionesSegurosField As EstadoFactura2Type

      Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
        Get
          Return Me.datosOperacionesSegurosField
        End Get
        Set(value As RespuestaOperacionesSegurosType1)
          Me.datosOperacionesSegurosField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
        Get
          Return Me.estadoOperacionesSegurosField
        End Get
        Set(value As EstadoFactura2Type)
          Me.estadoOperacionesSegurosField = value
        End Set
      End Property

    End Class

    ' CabeceraSiiBaja: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSiiBaja

        ''' <summary>
        ''' Embedded by SuministroInformacionBaja and, through RespuestaComunBajaType, by every
        ''' deregistration reply. A change here alters all of them at once.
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

    ' RegistroRespuestaConsultaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLRCobrosMetalico.vb
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

      ''' <summary>
      ''' Each property maps to one element, written in declaration order: DatosCobroMetalico,
      ''' DatosPresentacion, EstadoCobroMetalico.
      ''' </summary>
      Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoCobroMetalicoField As EstadoFactura2Type

      Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
        Get
          Return Me.datosCobroMetalicoField
        End Get
        Set(value As RespuestaCobrosMetalicoType)
          Me.datosCobroMetalicoField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoCobroMetalico() As EstadoFactura2Type
        Get
          Return Me.estadoCobroMetalicoField
        End Get
        Set(value As EstadoFactura2Type)
          Me.estadoCobroMetalicoField = value
        End Set
      End Property

    End Class

    ' RespuestaOperacionesSegurosBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' This reply type has no base class, unlike the RegistroSii and ConsultaInformacion types.
    ''' Every element here is qualified with the RespuestaSuministro namespace.
    ''' </summary>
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

        ''' <summary>
        ''' ClaveOperacion and EstadoRegistro have no Specified flags, so when read back from a
        ''' reply that lacks them they keep their default values. They are not marked as absent.
        ''' </summary>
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
        ''' xs:integer has no size limit, so the code is kept as text. Parse it only with a type
        ''' wide enough for the value, or compare it as text. A reply without this element leaves it
        ''' Nothing.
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

    ' RespuestaMetalicoBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' One result line of a cash-receipt deregistration, identified by period and counterparty
        ''' rather than by an invoice ID.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Held as String for the same reason as in the travel-agency line: xs:integer is
        ''' unbounded, and Nothing marks an absent code.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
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
    End Class

    ' RespuestaLRBajaFEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' RespuestaLRBajaBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' RespuestaLRBajaOComunitariasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' RespuestaLRBajaFRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Same repeated-element mapping as the other RespuestaLinea arrays. It stays Nothing until
        ''' assigned.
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

    ' RespuestaLRBajaFRecibidasPagosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Lines of this type lack CSV and RefExterna, so per-line handling written for the other
        ''' replies cannot be reused unchanged.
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

    ' ConsultaInmueblesAdicionalesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The request filters are declared in the ConsultaLR.xsd namespace. Their elements are
        ''' written there, while the inherited Cabecera stays in SuministroInformacion.xsd and comes
        ''' first.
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

    ' RespuestaConsultaLRBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The element name says BienesInversion while the item type is
        ''' RegistroRespuestaConsultaBienesType. Only the XmlElement name has to match the XML.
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

    ' ConsultaCobrosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing leaves the filter element out. The paging key inside it is sent only when its
        ''' Specified flag is True.
        ''' </summary>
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

    ' RespuestaConsultaLRFacturasEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Same unwrapped repetition. An empty result can leave this as Nothing.
        ''' </summary>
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

    ' RespuestaConsultaFacturaCobrosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The collections replies identify the invoice with IDFacturaExpedidaBCType, while the
        ''' payments replies use IDFacturaRecibidaNombreBCType. An identifier object therefore can't
        ''' be reused between the two kinds of reply.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Written every time, like any enum without a Specified flag. In a received reply it holds
        ''' whatever the service sent.
        ''' </summary>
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

    ' RespuestaConsultaFacturaPagosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Members declared in this class are written in the RespuestaConsultaLR.xsd namespace. The
        ''' inherited Cabecera keeps the SuministroInformacion.xsd namespace of ConsultaInformacion
        ''' and is written before these. Moving a property to another class in the hierarchy changes
        ''' its element namespace and its position.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' An enum with no Specified partner is written every time the object is serialized. If it
        ''' was never set, it goes out as the enum's zero value.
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

    ' RespuestaConsultaInmueblesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Unlike the collections and payments replies, this reply and its subclass carry no
        ''' IndicadorPaginacion or ClavePaginacion members.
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

    ' RespuestaConsultaLRFacturasRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Same unwrapped repetition. An empty result can leave this as Nothing.
        ''' </summary>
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

    ' RespuestaConsultaLRDetOperIntracomunitariasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Same unwrapped repetition. An empty result can leave this as Nothing.
        ''' </summary>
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

    ' RespuestaConsultaPagosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Each entry becomes a repeated RegistroRespuestaConsultaPagos element with no wrapping
        ''' element. Nothing and an empty array both write no elements. A reply without entries can
        ''' read back as Nothing, so check for Nothing before looping.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' A Double is written in xs:double text form, so the key may come back in exponent
        ''' notation. It round-trips exactly only for whole numbers up to 2^53.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' Same rule as for the filter: a reply without this element leaves the flag False and the
        ''' Double at 0. Check the flag before sending the value back as the next page's key.
        ''' </summary>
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

    ' ConsultaPagosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing leaves the filter element out of the request.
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

    ' RespuestaConsultaInmueblesAdicionalesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' Entries are repeated RegistroRespuestaConsultaInmueblesAdicionales elements with no
        ''' wrapper. When none are present this can be Nothing.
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

    ' LRConsultaDetOperIntracomunitariasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' RespuestaConsultaCobrosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' Entries are repeated RegistroRespuestaConsultaCobros elements with no wrapper. When none
        ''' arrive this can be Nothing rather than an empty array.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        Private clavePaginacionField As Double

        ''' <summary>
        ''' Works like the payments reply: the key is written and read only together with this flag.
        ''' The flag itself is never serialized because it carries XmlIgnore.
        ''' </summary>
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

    ' LRConsultaEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' CabeceraConsultaSii: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CabeceraConsultaSii

        ''' <summary>
        ''' An enum with no Specified flag, so every serialized header carries it, as the zero value
        ''' if never set.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Nothing leaves Titular out of the header.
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

    ' LRConsultaRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' LRConsultaBienesInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.araba.ConsultaInformacion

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

    ' RespuestaOperacionesSegurosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' Unlike the deregistration line types, this line also carries ClaveOperacion and
        ''' RegistroDuplicado.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Held as String because xs:integer is unbounded; Nothing means the element was absent.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Stays at its default when the reply has no RegistroDuplicado element, so check it before
        ''' reading its members.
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

    ' PersonaFisicaJuridicaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class PersonaFisicaJuridicaType

      Private nombreRazonField As String

      Private nIFRepresentanteField As String

      Private itemField As Object

      Public Property NombreRazon() As String
        Get
          Return Me.nombreRazonField
        End Get
        Set(value As String)
          Me.nombreRazonField = value
        End Set
      End Property

      Public Property NIFRepresentante() As String
        Get
          Return Me.nIFRepresentanteField
        End Get
        Set(value As String)
          Me.nIFRepresentanteField = value
        End Set
      End Property

      ''' <summary>
      ''' A choice between two elements, selected by the runtime type of the value. An IDOtroType is
      ''' written as IDOtro and a String as NIF. Any other type makes serialization fail. On reading,
      ''' the element found decides which type is stored.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
       System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
      Public Property Item() As Object
        Get
          Return Me.itemField
        End Get
        Set(value As Object)
          Me.itemField = value
        End Set
      End Property

    End Class

    ' LRFiltroCobrosMetalicoTypeClavePaginacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' Paging key for cash collection queries, holding only the counterpart.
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

    ' RangoFechaPresentacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Date range used both for presentation and for reconciliation date filters. Both ends are
        ''' plain strings, so they are written verbatim. Their format and the order Desde before
        ''' Hasta are not checked here.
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

    ' FacturaModificadaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum FacturaModificadaType

        S

        N
    End Enum

    ' ContraparteConsultaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    ''' <summary>
    ''' Counterpart in a query filter: an optional name plus one identifier. Which identifier is
    ''' written depends only on the runtime type stored in Item. The Namespace here is part of the
    ''' XML type identity, so editing it makes the output stop matching the schema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType

        ''' <summary>
        ''' Written as given with no length or content check. Nothing omits the element.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String, written as &lt;NIF&gt;, or an IDOtroType, written as
        ''' &lt;IDOtro&gt;. The element name comes from the runtime type of the value. Any other
        ''' type makes XmlSerializer throw InvalidOperationException when writing. Nothing writes
        ''' neither element.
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
                Me.itemField = value
            End Set
        End Property
    End Class

    ' ClaveOperacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum ClaveOperacionType

        A

        B
    End Enum

    ' RespuestaAgenciasViajesTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Same shape as the other PeriodoLiquidacion classes but not assignable to them. Copy
    ''' Ejercicio and Periodo one by one when moving a period between record kinds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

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

    ' EstadoRegistroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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
    End Enum

    ' RegistroDuplicadoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Duplicate-record detail attached to each kind of response line. It carries its own state,
    ''' error code and description, separate from those of the line that holds it. The type lives in
    ''' the SuministroInformacion namespace, not the response namespace. Its child elements bind
    ''' only under that namespace; unmatched elements are skipped rather than rejected, so a wrong
    ''' namespace leaves these properties Nothing without any error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' This state uses EstadoRegistroSIIType, which is a different type from the
        ''' EstadoRegistroType on the response lines. A value read here cannot be assigned to a
        ''' line's EstadoRegistro without an explicit mapping between the two.
        ''' </summary>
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

        ''' <summary>
        ''' Held as a String although the XML type is integer, so no numeric conversion happens on
        ''' read. Callers must parse it before comparing or ranging it as a number. When the element
        ''' is absent the value stays Nothing, so test for Nothing before parsing.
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

    ' VariosDestinatariosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DatosInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLRInmueblesAdicionales.vb
    Public Class DatosInmuebleType

      Private situacionInmuebleField As SituacionInmuebleType

      Private referenciaCatastralField As String

      Public Property SituacionInmueble() As SituacionInmuebleType
        Get
          Return Me.situacionInmuebleField
        End Get
        Set(value As SituacionInmuebleType)
          Me.situacionInmuebleField = value
        End Set
      End Property

      ''' <summary>
      ''' The cadastral reference is plain text, written and read exactly as given. If left as
      ''' Nothing, the element is omitted.
      ''' </summary>
      Public Property ReferenciaCatastral() As String
        Get
          Return Me.referenciaCatastralField
        End Get
        Set(value As String)
          Me.referenciaCatastralField = value
        End Set
      End Property

    End Class

    ' FacturaARType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum FacturaARType

        S

        N
    End Enum

    ' CompletaSinDestinatarioType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CompletaSinDestinatarioType

        S

        N
    End Enum

    ' EmitidaPorTercerosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EmitidaPorTercerosType

        S

        N
    End Enum

    ' CuponType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum CuponType

        S

        N
    End Enum

    ' FacturaRespuestaExpedidaTypeTipoDesglose: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' The schema declares this type inline, so it is bound only through TipoDesglose and has no
    ''' global schema name.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The runtime type of Item picks the element name: a TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion, a TipoSinDesgloseType as DesgloseFactura. Any other type makes
        ''' serialization throw, and Nothing omits the element. After deserialization, test the type
        ''' with TypeOf before casting.
        ''' </summary>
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

    ' DesgloseFacturaRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Both breakdown arrays use the item name DetalleIVA. Only the wrapper element,
        ''' InversionSujetoPasivo or DesgloseIVA, tells them apart, and each wrapper fixes its item
        ''' type. An empty array writes an empty wrapper, while Nothing omits it.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        ''' <summary>
        ''' Entries here are DetalleIVARecibidaType, which adds the two REAGYP members that
        ''' DetalleIVARecibida2Type lacks. Moving an entry between the two arrays means copying it
        ''' into the other type.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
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

    ' FacturaRespuestaInformadaProveedorTypeTipoDesglose: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Same choice pattern as the issuer identifier. A TipoSinDesgloseType is written as
        ''' DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. The element name
        ''' follows the object's type, so only one breakdown form can ever be sent, and any other
        ''' type throws on serialization.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' RespuestaConsultaLRFacturasTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so XmlSerializer passes the text through unchanged and does not check
        ''' it as a number. Nothing leaves the element out.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' An enum with no Specified flag, so it is always written, as the zero value if never set.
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

    ' ResultadoConsultaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Enum IndicadorPaginacionType

        S

        N
    End Enum

    ' EstadoFactura2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesSeguros.vb
    Public Class EstadoFactura2Type

      Private timestampUltimaModificacionField As String

      Private estadoRegistroField As EstadoRegistroSIIType1

      Private codigoErrorRegistroField As String

      Private descripcionErrorRegistroField As String

      Public Property TimestampUltimaModificacion() As String
        Get
          Return Me.timestampUltimaModificacionField
        End Get
        Set(value As String)
          Me.timestampUltimaModificacionField = value
        End Set
      End Property

      Public Property EstadoRegistro() As EstadoRegistroSIIType1
        Get
          Return Me.estadoRegistroField
        End Get
        Set(value As EstadoRegistroSIIType1)
          Me.estadoRegistroField = value
        End Set
      End Property

      ''' <summary>
      ''' The schema types this element as xs:integer, but it is held as text so the code passes
      ''' through exactly as received.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
      Public Property CodigoErrorRegistro() As String
        Get
          Return Me.codigoErrorRegistroField
        End Get
        Set(value As String)
          Me.codigoErrorRegistroField = value
        End Set
      End Property

      ''' <summary>
      ''' If left as Nothing, CodigoErrorRegistro and DescripcionErrorRegistro are simply omitted when
      ''' written.
      ''' </summary>
      Public Property DescripcionErrorRegistro() As String
        Get
          Return Me.descripcionErrorRegistroField
        End Get
        Set(value As String)
          Me.descripcionErrorRegistroField = value
        End Set
      End Property

    End Class

    ' DatosPresentacion2Type: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class DatosPresentacion2Type

      Private nIFPresentadorField As String

      Private timestampPresentacionField As String

      Private cSVField As String

      Public Property NIFPresentador() As String
        Get
          Return Me.nIFPresentadorField
        End Get
        Set(value As String)
          Me.nIFPresentadorField = value
        End Set
      End Property

      Public Property TimestampPresentacion() As String
        Get
          Return Me.timestampPresentacionField
        End Get
        Set(value As String)
          Me.timestampPresentacionField = value
        End Set
      End Property

      Public Property CSV() As String
        Get
          Return Me.cSVField
        End Get
        Set(value As String)
          Me.cSVField = value
        End Set
      End Property

    End Class

    ' RespuestaCobrosMetalicoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLRCobrosMetalico.vb
    Public Class RespuestaCobrosMetalicoType

      Private contraparteField As PersonaFisicaJuridicaType

      Private importeTotalField As String

      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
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

    ' RespuestaMetalicoTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Same shape as the other PeriodoLiquidacion classes but not assignable to them. Copy
    ''' Ejercicio and Periodo one by one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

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

    ' FacturaExpedidaTypeTipoDesglose: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference7.vb
    ''' <summary>
    ''' AnonymousType means this class has no schema type name of its own. It exists only as the
    ''' content of TipoDesglose, so it is never written with xsi:type and cannot stand as a named
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The element is chosen by the runtime type of Item. A TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura, while Nothing writes
        ''' neither. Any other type throws InvalidOperationException during serialization. Because
        ''' Item is Object, that check happens only at serialization, never at assignment. On
        ''' reading, the element name decides which of the two types Item receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Same shape as the other PeriodoLiquidacion classes, but bound to this reply's own
        ''' anonymous schema type, so it is not interchangeable with them.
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

    ' RespuestaComunitariaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Intra-community invoice line. Its IDFactura uses IDFacturaComunitariaType, the same
    ''' identifier type as RespuestaBienType, so code handling identifiers can serve both kinds of
    ''' line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Other line types read their invoice identifier from this same type, so a change to
        ''' IDFacturaComunitariaType affects them too.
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

        ''' <summary>
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' VersionSiiType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' ClaveTipoComunicacionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' PersonaFisicaJuridicaESType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Property order fixes the element order written out: NombreRazon, then NIFRepresentante,
        ''' then NIF. The schema defines a sequence, so reordering these properties can produce
        ''' output it rejects.
        ''' </summary>
        Private nombreRazonField As String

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

    ' RespuestaExpedidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Issued-invoice line, identified by IDFacturaExpedidaType. The remaining fields match the
    ''' other invoice lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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

        ''' <summary>
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaBienType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Capital-goods response line. It is the only line type here that carries both a
    ''' PeriodoLiquidacion and an IDFactura, plus IdentificacionBien. The invoice identifier has the
    ''' same type as the one on intra-community lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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

        ''' <summary>
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' RespuestaRecibidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Received-invoice line, identified by IDFacturaRecibidaType. That identifier type differs
    ''' from the issued and intra-community ones and cannot be assigned to them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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

        ''' <summary>
        ''' Integer sent as a String. Parse before numeric use, and expect Nothing when the element
        ''' is absent.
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

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ' IDFacturaComunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesIntracomunitarias.vb
    Public Class IDFacturaComunitariaType

      Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

      Private numSerieFacturaEmisorField As String

      Private fechaExpedicionFacturaEmisorField As String

      Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
        Get
          Return Me.iDEmisorFacturaField
        End Get
        Set(value As IDFacturaComunitariaTypeIDEmisorFactura)
          Me.iDEmisorFacturaField = value
        End Set
      End Property

      Public Property NumSerieFacturaEmisor() As String
        Get
          Return Me.numSerieFacturaEmisorField
        End Get
        Set(value As String)
          Me.numSerieFacturaEmisorField = value
        End Set
      End Property

      ''' <summary>
      ''' The issue date is held as text and written verbatim, so the format is the caller's to
      ''' supply.
      ''' </summary>
      Public Property FechaExpedicionFacturaEmisor() As String
        Get
          Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(value As String)
          Me.fechaExpedicionFacturaEmisorField = value
        End Set
      End Property

    End Class

    ' IDFacturaRecibidaNombreBCType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' This has the same elements as IDFacturaExpedidaBCType but is a separate class with its own
    ''' issuer type. Values must be copied field by field between them.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDFacturaRecibidaNombreBCType

        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' This issuer class is specific to this identifier type, so it cannot be shared with the
        ''' issuer classes of the other identifier types.
        ''' </summary>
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

    ' EstadoCuadreType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaConsulta1Type: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Invoice identity used in query filters: issuer, series number and issue date. The date
        ''' is a string written as given.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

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

    ' LRFiltroAgenciasViajesTypeClavePaginacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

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

    ' BienDeInversionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType

        ''' <summary>
        ''' Every member is a String or a reference type. A member left Nothing is omitted from the
        ''' XML, while an empty string still writes an empty element. DebuggerStepThrough makes the
        ''' debugger step over these accessors.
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

    ' OperacionIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesIntracomunitarias.vb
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
        Set(value As OperacionIntracomunitariaTypeTipoOperacion)
          Me.tipoOperacionField = value
        End Set
      End Property

      Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
        Get
          Return Me.claveDeclaradoField
        End Get
        Set(value As OperacionIntracomunitariaTypeClaveDeclarado)
          Me.claveDeclaradoField = value
        End Set
      End Property

      Public Property EstadoMiembro() As CountryMiembroType
        Get
          Return Me.estadoMiembroField
        End Get
        Set(value As CountryMiembroType)
          Me.estadoMiembroField = value
        End Set
      End Property

      ''' <summary>
      ''' PlazoOperacion and the following text members through NumRegistroAcuerdoFacturacion are
      ''' written as set, without conversion. Any member left as Nothing is omitted.
      ''' </summary>
      Public Property PlazoOperacion() As String
        Get
          Return Me.plazoOperacionField
        End Get
        Set(value As String)
          Me.plazoOperacionField = value
        End Set
      End Property

      Public Property DescripcionBienes() As String
        Get
          Return Me.descripcionBienesField
        End Get
        Set(value As String)
          Me.descripcionBienesField = value
        End Set
      End Property

      Public Property DireccionOperador() As String
        Get
          Return Me.direccionOperadorField
        End Get
        Set(value As String)
          Me.direccionOperadorField = value
        End Set
      End Property

      Public Property FacturasODocumentacion() As String
        Get
          Return Me.facturasODocumentacionField
        End Get
        Set(value As String)
          Me.facturasODocumentacionField = value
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

      Public Property NumRegistroAcuerdoFacturacion() As String
        Get
          Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(value As String)
          Me.numRegistroAcuerdoFacturacionField = value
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

      ''' <summary>
      ''' RegPrevioGGEEoREDEMEoCompetencia is written only while this is True; setting the value alone
      ''' is not enough. After reading, True means the element was present.
      ''' </summary>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
          Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(value As Boolean)
          Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
      End Property

    End Class

    ' IDFacturaRecibidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' Wrapper around the NIF/IDOtro choice. Leaving it Nothing omits IDEmisorFactura entirely.
        ''' Setting it with Item left Nothing writes an empty IDEmisorFactura element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Independent of NumSerieFacturaEmisor, and nothing here requires or checks it. The issue
        ''' date is also a plain string with no parsing.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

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

    ' IDFacturaConsulta2Type: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' Only series number and issue date. Both are strings written as given, and no issuer is
        ''' carried in this type.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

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

    ' IDFacturaExpedidaBCType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' TipoPeriodoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaExpedidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' This differs from IDFacturaExpedidaBCType only by NumSerieFacturaEmisorResumenFin. The two
    ''' classes cannot be assigned to each other even though the shared elements match.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
        ''' This element is written only when the value is not Nothing.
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
        ''' The date is sent and received verbatim, with no DateTime conversion, so its text format
        ''' rests entirely with the caller.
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

    ' ClavePaginacionBienType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Invoice identity plus goods identifier, used as the investment goods paging key.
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

    ' LRFiltroOperacionesSegurosTypeClavePaginacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' AnonymousType maps this class to a type declared inline in the schema, so the class name
        ''' never appears in the XML. It has the same two fields as
        ''' LRBajaRegistroLROperacionesSegurosType, but the classes are not interchangeable because
        ''' their types and namespaces differ.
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

    ' RespuestaOperacionesSegurosType1: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesSeguros.vb
    Public Class RespuestaOperacionesSegurosType1

      Private contraparteField As PersonaFisicaJuridicaType

      Private claveOperacionField As ClaveOperacionType

      Private importeTotalField As String

      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      ''' <summary>
      ''' The ClaveOperacion element is written between Contraparte and ImporteTotal because
      ''' properties are serialized in declaration order.
      ''' </summary>
      Public Property ClaveOperacion() As ClaveOperacionType
        Get
          Return Me.claveOperacionField
        End Get
        Set(value As ClaveOperacionType)
          Me.claveOperacionField = value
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

    ' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' The schema type behind this class is anonymous, declared only inside its parent's
        ''' PeriodoLiquidacion element. That is why each reply line type has its own class with the
        ''' same two members. Serializable persists private fields by name, so renaming them breaks
        ''' data saved by a formatter that relies on those names.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                ' The year is kept as text exactly as received, so leading zeros or malformed
                ' values pass through unchecked.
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

    ' RespuestaMetalicoBajaTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Bound to the cash-receipt reply's anonymous period type. It shares its shape with the
        ''' other period classes but is not interchangeable with them.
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

    ' RespuestaExpedidaBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' Issued-invoice result line, identified by IDFacturaExpedidaType rather than the
        ''' received-invoice ID type.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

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

    ' RespuestaBienBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienBajaType

        ''' <summary>
        ''' The only line type shown that carries a period, an invoice ID and IdentificacionBien
        ''' together. Matching a reply line to its request may need all three.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Kept as plain text; no format is enforced on it here.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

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

    ' RespuestaComunitariaBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' One intra-community result line, identified by an IDFacturaComunitariaType. The same ID
        ''' type is used by the investment-goods line.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text with no format check here. It may be Nothing when the reply omits it.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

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

    ' RespuestaRecibidaBajaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' Uses IDFacturaRecibidaNombreBCType, the same ID type as RespuestaRecibidaPagoType, so
        ''' both kinds of line can be keyed on the same structure.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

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

    ' RespuestaRecibidaPagoType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Unlike the other deregistration line types, this one has no CSV and no RefExterna. Code
        ''' that reads those members generically across line types must handle their absence here.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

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

    ' LRFiltroInmueblesAdicionalesType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' The IDFactura element itself takes the ConsultaLR namespace from this class. Its children
    ''' take the SuministroInformacion namespace from IDFacturaExpedidaBCType.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' RegistroRespuestaConsultaBienesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RegistroRespuestaConsultaBienesType.vb
    Public Class RegistroRespuestaConsultaBienesType

      Private iDFacturaField As IDFacturaComunitariaType

      Private datosBienInversionField As BienDeInversionType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoFacturaField As EstadoFactura2Type

      Public Property IDFactura() As IDFacturaComunitariaType
        Get
          Return Me.iDFacturaField
        End Get
        Set(value As IDFacturaComunitariaType)
          Me.iDFacturaField = value
        End Set
      End Property

      Public Property DatosBienInversion() As BienDeInversionType
        Get
          Return Me.datosBienInversionField
        End Get
        Set(value As BienDeInversionType)
          Me.datosBienInversionField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      ''' <summary>
      ''' Record status. If left as Nothing, the EstadoFactura element is omitted.
      ''' </summary>
      Public Property EstadoFactura() As EstadoFactura2Type
        Get
          Return Me.estadoFacturaField
        End Get
        Set(value As EstadoFactura2Type)
          Me.estadoFacturaField = value
        End Set
      End Property

    End Class

    ' LRFiltroCobrosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class LRFiltroCobrosType

        ''' <summary>
        ''' Nothing leaves IDFactura out of the collections filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' An unset key reads as 0, which looks the same as a key of 0, so the Specified flag
        ''' decides whether a key exists. As a Double it holds whole numbers exactly only up to
        ''' 2^53, which is 9,007,199,254,740,992.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' A Double can never be Nothing, so XmlSerializer writes ClavePaginacion only while this
        ''' flag is True. Setting the value and leaving the flag False sends no key at all. When a
        ''' reply is read, the flag becomes True only if the element was present.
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
                ' XmlIgnore keeps this flag out of the XML. It only steers whether ClavePaginacion
                ' is written or was read.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaEmitidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Any member whose element was absent from the response stays Nothing, so each one needs a
    ''' check before use.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ' RegistroRespuestaConsultaRecibidasType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' One received-invoice record in a query response. This type is in the RespuestaConsultaLR
        ''' namespace, while IDFactura's type is in SuministroInformacion. Each type's child
        ''' elements take that type's namespace, so both namespaces appear inside one record.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Declared as the derived FacturaRespuestaRecibidaType, so this element is written without
        ''' xsi:type.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFacturaType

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

    ' RegistroRespuestaConsultaDetOperIntracomunitariasType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesIntracomunitarias.vb
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

      Private iDFacturaField As IDFacturaComunitariaType

      Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

      Private datosPresentacionField As DatosPresentacion2Type

      Private estadoFacturaField As EstadoFactura2Type

      ''' <summary>
      ''' The invoice identifier is written ahead of the operation data, as a sibling element of the
      ''' same record.
      ''' </summary>
      Public Property IDFactura() As IDFacturaComunitariaType
        Get
          Return Me.iDFacturaField
        End Get
        Set(value As IDFacturaComunitariaType)
          Me.iDFacturaField = value
        End Set
      End Property

      Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
        Get
          Return Me.datosDetOperIntracomunitariasField
        End Get
        Set(value As RespuestaDetOperIntracomunitariaType)
          Me.datosDetOperIntracomunitariasField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

      Public Property EstadoFactura() As EstadoFactura2Type
        Get
          Return Me.estadoFacturaField
        End Get
        Set(value As EstadoFactura2Type)
          Me.estadoFacturaField = value
        End Set
      End Property

    End Class

    ' RegistroRespuestaConsultaPagosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RegistroRespuestaConsultaPagosType.vb
    Public Class RegistroRespuestaConsultaPagosType

      Private datosPagoField As DatosPagoCobroType

      Private datosPresentacionField As DatosPresentacion2Type

      Public Property DatosPago() As DatosPagoCobroType
        Get
          Return Me.datosPagoField
        End Get
        Set(value As DatosPagoCobroType)
          Me.datosPagoField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

    End Class

    ' LRFiltroPagosType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' The filter's own elements are in the ConsultaLR namespace, while the identifier inside uses
    ''' SuministroInformacion.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' The value is a Double, a value type, so it cannot be Nothing. The Specified flag below
        ''' is the only way to leave it out.
        ''' </summary>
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

        ''' <summary>
        ''' ClavePaginacion is sent only when this is True. A value left at 0 with the flag False is
        ''' not written at all, and setting the flag with 0 sends an explicit 0.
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

    ' RegistroRespuestaConsultaInmueblesAdicionalesType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLRInmueblesAdicionales.vb
    Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

      ''' <summary>
      ''' This reuses DatosInmuebleType from SuministroInformacion. Its child elements,
      ''' SituacionInmueble and ReferenciaCatastral, are therefore written in that namespace and not
      ''' in RespuestaConsultaLR.
      ''' </summary>
      Private datosInmueblesAdicionalesField As DatosInmuebleType

      Private datosPresentacionField As DatosPresentacion2Type

      Public Property DatosInmueblesAdicionales() As DatosInmuebleType
        Get
          Return Me.datosInmueblesAdicionalesField
        End Get
        Set(value As DatosInmuebleType)
          Me.datosInmueblesAdicionalesField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

    End Class

    ' RegistroRespuestaConsultaCobrosType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RegistroRespuestaConsultaCobrosType.vb
    Public Class RegistroRespuestaConsultaCobrosType

      ''' <summary>
      ''' This shares DatosPagoCobroType with the payment record, so a receipt has the same Fecha,
      ''' Importe, Medio and Cuenta_O_Medio elements. No status element is returned.
      ''' </summary>
      Private datosCobroField As DatosPagoCobroType

      Private datosPresentacionField As DatosPresentacion2Type

      Public Property DatosCobro() As DatosPagoCobroType
        Get
          Return Me.datosCobroField
        End Get
        Set(value As DatosPagoCobroType)
          Me.datosCobroField = value
        End Set
      End Property

      Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
          Return Me.datosPresentacionField
        End Get
        Set(value As DatosPresentacion2Type)
          Me.datosPresentacionField = value
        End Set
      End Property

    End Class

    ' RespuestaOperacionesSegurosTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Anonymous type: it maps to the inline content of the PeriodoLiquidacion element rather than
    ''' to a named schema type, so renaming the class changes nothing in the XML. It is a separate
    ''' class from the other PeriodoLiquidacion classes that have the same two fields. Values must
    ''' be copied field by field between them, because none of these classes can be assigned to
    ''' another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is text, not a number. The year arrives exactly as written in the message, and
        ''' any numeric check or conversion is left to the caller.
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

    ' IDOtroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class IDOtroType

      Private codigoPaisField As CountryType2

      Private codigoPaisFieldSpecified As Boolean

      Private iDTypeField As PersonaFisicaJuridicaIDTypeType

      Private idField As String

      Public Property CodigoPais() As CountryType2
        Get
          Return Me.codigoPaisField
        End Get
        Set(value As CountryType2)
          Me.codigoPaisField = value
        End Set
      End Property

      ''' <summary>
      ''' Decides whether CodigoPais is written at all. While this is False (the default), the element
      ''' is left out even if CodigoPais holds a value. On reading, it becomes True only when the
      ''' element was present.
      ''' </summary>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property CodigoPaisSpecified() As Boolean
        Get
          Return Me.codigoPaisFieldSpecified
        End Get
        Set(value As Boolean)
          Me.codigoPaisFieldSpecified = value
        End Set
      End Property

      Public Property IDType() As PersonaFisicaJuridicaIDTypeType
        Get
          Return Me.iDTypeField
        End Get
        Set(value As PersonaFisicaJuridicaIDTypeType)
          Me.iDTypeField = value
        End Set
      End Property

      Public Property ID() As String
        Get
          Return Me.idField
        End Get
        Set(value As String)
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Enum EstadoRegistroSIIType

        Correcta

        AceptadaConErrores

        Anulada
    End Enum

    ' SituacionInmuebleType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoConDesgloseType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Services and deliveries use different classes. Only the services side goes through
    ''' SujetaPrestacionType and its reduced IVA detail.
    ''' </summary>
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

    ' TipoSinDesgloseType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Sujeta and NoSujeta are both optional and independent. Nothing here requires one of them
        ''' or forbids setting both.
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

    ' DetalleIVARecibidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType

        ''' <summary>
        ''' The three amounts are independent text. Nothing here checks that a BaseImponible of
        ''' "100.00" at a TipoImpositivo of "21" comes with a CuotaSoportada of "21.00".
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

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

    ' DetalleIVARecibida2Type: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Rates and amounts are plain strings, written exactly as given with no parsing, rounding
        ''' or culture handling. Format them with the invariant culture. For example,
        ''' 21.5D.ToString() under es-ES gives "21,5", while ToString(CultureInfo.InvariantCulture)
        ''' gives "21.5".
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

    ' EstadoRegistroSIIType1: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' RespuestaBienTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.6.vb
    ''' <summary>
    ''' Same shape as the other PeriodoLiquidacion classes but not assignable to them. Copy
    ''' Ejercicio and Periodo one by one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienTypePeriodoLiquidacion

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

    ' IDFacturaComunitariaTypeIDEmisorFactura: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesIntracomunitarias.vb
    Public Class IDFacturaComunitariaTypeIDEmisorFactura

      Private nombreRazonField As String

      Private itemField As Object

      Public Property NombreRazon() As String
        Get
          Return Me.nombreRazonField
        End Get
        Set(value As String)
          Me.nombreRazonField = value
        End Set
      End Property

      ''' <summary>
      ''' The same choice as in PersonaFisicaJuridicaType: an IDOtroType gives IDOtro and a String
      ''' gives NIF. Any other type fails to serialize.
      ''' </summary>
      <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
       System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
      Public Property Item() As Object
        Get
          Return Me.itemField
        End Get
        Set(value As Object)
          Me.itemField = value
        End Set
      End Property

    End Class

    ' IDFacturaRecibidaNombreBCTypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.3.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' Nothing leaves NombreRazon out. An empty string still writes an empty element.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String, written as an NIF element, or an IDOtroType, written as an IDOtro
        ''' element. XmlSerializer picks the element name from the runtime type of the value. A
        ''' value of any other type makes serialization throw, and Nothing writes neither element.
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
                Return Me.itemField
            End Get
            Set
                ' After a reply is read, this holds whichever of the two types arrived, so test it
                ' with TypeOf before casting.
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaConsulta1TypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Same name plus NIF-or-IDOtro choice as ContraparteConsultaType. It is kept as a separate
        ''' class because the schema declares it inline.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' A String writes &lt;NIF&gt; and an IDOtroType writes &lt;IDOtro&gt;. Any other type
        ''' throws when serialized.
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
                Me.itemField = value
            End Set
        End Property
    End Class

    ' OperacionIntracomunitariaTypeTipoOperacion: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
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

    ' OperacionIntracomunitariaTypeClaveDeclarado: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' IDFacturaRecibidaTypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Holds the issuer identifier as exactly one of two elements, chosen by the runtime type
        ''' of the value. A String is written as NIF and an IDOtroType as IDOtro. Any other type
        ''' makes XmlSerializer throw InvalidOperationException when writing. After reading a
        ''' response, test the value with TypeOf before casting. Nothing means neither element was
        ''' present.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ' IDFacturaExpedidaBCTypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' This class is bound only through IDFacturaExpedidaBCType.IDEmisorFactura and cannot stand in
    ''' for the other IDEmisorFactura classes.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' IDFacturaExpedidaTypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' IDFacturaExpedidaTypeIDEmisorFactura and IDFacturaExpedidaBCTypeIDEmisorFactura hold the
    ''' same NIF element but are distinct types. To move an issuer between identifier classes, copy
    ''' NIF rather than the object.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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

    ' ClavePaginacionBienTypeIDEmisorFactura: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.4.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Same choice as the other Item properties. The listing order of the two XmlElement
        ''' attributes does not change which element is written; only the runtime type of the value
        ''' does.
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
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ' RespuestaBienBajaTypePeriodoLiquidacion: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.5.vb
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Bound to the investment-goods reply's anonymous period type. It shares its shape with
        ''' the other period classes but is not interchangeable with them.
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

    ' EstadoFacturaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' When EstadoCuadre is absent from the response, this stays False and EstadoCuadre holds
        ''' the enum default. Check this flag before reading the status.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Both timestamps are plain text, and nothing here parses them or applies a time zone.
        ''' </summary>
        Private timestampEstadoCuadreField As String

        Private timestampUltimaModificacionField As String

        ''' <summary>
        ''' There is no Specified flag, so EstadoRegistro is always written. If it is missing on
        ''' input, it keeps the enum default without any error.
        ''' </summary>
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
        ''' xs:integer has no size limit, so the code is kept as text. Parse it into a type wide
        ''' enough, or compare it as a string.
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

    ' DatosDescuadreContraparteType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Every sum arrives as text exactly as received. Parse it with the invariant culture: on a
    ''' locale where "." groups thousands, "1234.50" would parse as 123450.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ' RespuestaDetOperIntracomunitariaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/RespuestaConsultaLROperacionesIntracomunitarias.vb
    Public Class RespuestaDetOperIntracomunitariaType

      Private contraparteField As PersonaFisicaJuridicaType

      Private detOperIntracomunitariasField As OperacionIntracomunitariaType

      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
        Get
          Return Me.detOperIntracomunitariasField
        End Get
        Set(value As OperacionIntracomunitariaType)
          Me.detOperIntracomunitariasField = value
        End Set
      End Property

    End Class

    ' DatosPagoCobroType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/araba/LRCobrosMetalico.vb
    Public Class DatosPagoCobroType

      Private fechaField As String

      Private importeField As String

      Private medioField As MedioPagoType

      Private cuenta_O_MedioField As String

      ''' <summary>
      ''' The date is held as text and written verbatim, so the caller supplies the format the schema
      ''' expects.
      ''' </summary>
      Public Property Fecha() As String
        Get
          Return Me.fechaField
        End Get
        Set(value As String)
          Me.fechaField = value
        End Set
      End Property

      Public Property Importe() As String
        Get
          Return Me.importeField
        End Get
        Set(value As String)
          Me.importeField = value
        End Set
      End Property

      Public Property Medio() As MedioPagoType
        Get
          Return Me.medioField
        End Get
        Set(value As MedioPagoType)
          Me.medioField = value
        End Set
      End Property

      Public Property Cuenta_O_Medio() As String
        Get
          Return Me.cuenta_O_MedioField
        End Get
        Set(value As String)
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

    ' CountryType2: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' TipoSinDesglosePrestacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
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

    ' NoSujetaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Each amount is written only when it is not Nothing. An empty string still writes an empty
    ''' element, which is not the same as leaving the element out.
    ''' </summary>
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

    ' SujetaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Under Option Strict Off, a number assigned to any String amount in these classes is
    ''' converted with the current culture. For example, 1234.5D becomes "1234,5" on a comma-decimal
    ''' locale, and the serializer writes strings exactly as given, so callers must format amounts
    ''' and dates themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' This is serialized as an Exenta wrapper with one DetalleExenta child per item. A Nothing
        ''' array omits the wrapper, while an empty array still writes an empty wrapper element.
        ''' Nothing entries inside the array are skipped instead of being written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing here stops both Exenta and NoExenta from being set, or neither. Each is written
        ''' whenever it is not Nothing.
        ''' </summary>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ' MedioPagoType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' SujetaPrestacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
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

    ' SujetaTypeNoExenta: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' The schema declares this type inline inside its parent element, so it has no global schema
    ''' name. Only the NoExenta property of SujetaType binds it.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SujetaTypeNoExenta

        ''' <summary>
        ''' There is no Specified flag here, so TipoNoExenta is always serialized. If never
        ''' assigned, it goes out as the enum's default value instead of being omitted.
        ''' </summary>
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
        ''' This is the same wrapper pattern as Exenta, with DetalleIVA items. Nothing omits the
        ''' wrapper and an empty array writes an empty one.
        ''' </summary>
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

    ' DetalleExentaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Elements are written in the order the properties are declared, so reordering properties here
    ''' or in any class below reorders the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetalleExentaType

        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' CausaExencion is a value type and cannot be Nothing, so this flag decides whether it is
        ''' written. Assigning CausaExencion alone leaves the flag False and the element is left
        ''' out. Deserialization sets the flag True only when the element was present.
        ''' </summary>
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

        ''' <summary>
        ''' XmlSerializer pairs this flag with CausaExencion by the Specified suffix, so renaming
        ''' either property breaks the pairing. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The amount is kept as text, and nothing in this class parses or checks it.
        ''' </summary>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    ' SujetaPrestacionTypeNoExenta: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' This has the same shape as SujetaTypeNoExenta, but its DesgloseIVA holds
    ''' DetalleIVAEmitidaPrestacionType, which has no recargo equivalencia fields.
    ''' </summary>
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

    ' TipoOperacionSujetaNoExentaType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
    ''' <summary>
    ''' Unlike DetalleIVAEmitidaPrestacionType, this class carries the two recargo equivalencia
    ''' fields. The two classes are not interchangeable in the DesgloseIVA arrays that hold them.
    ''' </summary>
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

    ' CausaExencionType: from 084_CyrinexExpertisBusinessSII/src/OpTrascendenciaTributaria/OpTrascendenciaTributaria.Tipos.sii.vb (its XML namespaces those of this agency)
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

    ' DetalleIVAEmitidaPrestacionType: from 159_Cyrinex/src/Expertis/Business/SII/OpTrascendenciaTributaria/araba/Reference.2.vb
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
