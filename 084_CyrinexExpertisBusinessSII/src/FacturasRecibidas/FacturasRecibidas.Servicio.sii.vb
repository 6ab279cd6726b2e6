Option Strict Off
Option Explicit On

' The state agency's proxy of the FacturasRecibidas contract that the SII screens (055) call, with its
' completion handlers; the contract's types are this namespace's (FacturasRecibidas.Tipos.sii.vb and the files beside it).
Namespace FacturasRecibidas

    ' siiService: from 175_CyrinexExpertisBusinessSIIFactur/src/Reference.vb
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
        "nes/es/aeat/ssii/fact/ws/SuministroFactRecibidas.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunBajaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionBaja)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSiiImputacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacionProveedor)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaComunAltaType))>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' One completion callback per operation, filled on first use by the matching Async method.
        ''' </summary>
        Private SuministroLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback

        Private AnulacionLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFacturasRecibidasOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFactInformadasProveedorOperationCompleted As System.Threading.SendOrPostCallback

        Private ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the configured address was
        ''' not local to begin with. While it is False, moving Url away from a local address turns
        ''' default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The endpoint address comes from the application settings. A local development address
        ''' also switches on the current user's Windows credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_SII_FacturasRecibidas_siiService
            ' The configured address is parsed here, so a malformed setting makes construction
            ' throw.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows, not Overrides: code holding this object typed as SoapHttpClientProtocol sets
        ''' the base Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials switched on only because the old address was local are
                ' dropped when moving to a non-local address. Credentials the caller chose stay as
                ' they are. Example: going from localhost:8080 to a remote https address, with no
                ' earlier UseDefaultCredentials call, leaves UseDefaultCredentials False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any set, even to the value already held, marks the choice as explicit, so later Url
        ''' changes leave it alone. It is shadowed like Url, with the same limit.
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

        Public Event SuministroLRFacturasRecibidasCompleted As SuministroLRFacturasRecibidasCompletedEventHandler

        Public Event AnulacionLRFacturasRecibidasCompleted As AnulacionLRFacturasRecibidasCompletedEventHandler

        Public Event ConsultaLRFacturasRecibidasCompleted As ConsultaLRFacturasRecibidasCompletedEventHandler

        Public Event ConsultaLRFactInformadasProveedorCompleted As ConsultaLRFactInformadasProveedorCompletedEventHandler

        Public Event ConsultaLRFactInformadasAgrupadasProveedorCompleted As ConsultaLRFactInformadasAgrupadasProveedorCompletedEventHandler

        ''' <summary>
        ''' With an empty SOAPAction, literal use and bare parameters, the argument is written as
        ''' the body element itself, with the name and namespace from the attribute on the
        ''' parameter. The single body element of the answer is read back as the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRFacturasRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRFacturasRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/ae"& _ 
                "at/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRFRecibidasType
            ' The name passed to Invoke must match this method's name, because the base class
            ' finds the serialization attributes for the call by that name.
            Dim results() As Object = Me.Invoke("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1})
            ' A bare response carries exactly one result, at index 0.
            Return CType(results(0),RespuestaLRFRecibidasType)
        End Function

        Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas)
            Me.SuministroLRFacturasRecibidasAsync(SuministroLRFacturasRecibidas1, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged in the completion event and is the key CancelAsync
        ''' matches on. Two pending calls may not share the same non-Nothing state object.
        ''' </summary>
        Public Overloads Sub SuministroLRFacturasRecibidasAsync(ByVal SuministroLRFacturasRecibidas1 As SuministroLRFacturasRecibidas, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused for every
            ' later call of this operation.
            If (Me.SuministroLRFacturasRecibidasOperationCompleted Is Nothing) Then
                Me.SuministroLRFacturasRecibidasOperationCompleted = AddressOf Me.OnSuministroLRFacturasRecibidasOperationCompleted
            End If
            Me.InvokeAsync("SuministroLRFacturasRecibidas", New Object() {SuministroLRFacturasRecibidas1}, Me.SuministroLRFacturasRecibidasOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' This runs on the synchronization context captured when the call started. With no handler
        ''' attached the outcome is dropped, including any error.
        ''' </summary>
        Private Sub OnSuministroLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuministroLRFacturasRecibidasCompletedEvent) Is Nothing) Then
                ' Results, Error and Cancelled are passed on exactly as the base class reported
                ' them.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRFacturasRecibidasCompleted(Me, New SuministroLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike the other operations, this parameter's XmlElementAttribute gives no element name.
        ''' The body element is therefore named after the parameter, so renaming
        ''' BajaLRFacturasRecibidas changes what goes on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AnulacionLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRBajaFacturasRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/ae"& _ 
                "at/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRBajaFRecibidasType
            Dim results() As Object = Me.Invoke("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas})
            Return CType(results(0),RespuestaLRBajaFRecibidasType)
        End Function

        Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas)
            Me.AnulacionLRFacturasRecibidasAsync(BajaLRFacturasRecibidas, Nothing)
        End Sub

        Public Overloads Sub AnulacionLRFacturasRecibidasAsync(ByVal BajaLRFacturasRecibidas As BajaLRFacturasRecibidas, ByVal userState As Object)
            If (Me.AnulacionLRFacturasRecibidasOperationCompleted Is Nothing) Then
                Me.AnulacionLRFacturasRecibidasOperationCompleted = AddressOf Me.OnAnulacionLRFacturasRecibidasOperationCompleted
            End If
            Me.InvokeAsync("AnulacionLRFacturasRecibidas", New Object() {BajaLRFacturasRecibidas}, Me.AnulacionLRFacturasRecibidasOperationCompleted, userState)
        End Sub

        Private Sub OnAnulacionLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnulacionLRFacturasRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AnulacionLRFacturasRecibidasCompleted(Me, New AnulacionLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFacturasRecibidas(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFacturasRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFacturasRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/ae"& _ 
                "at/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFacturasRecibidasType
            Dim results() As Object = Me.Invoke("ConsultaLRFacturasRecibidas", New Object() {ConsultaLRFacturasRecibidas1})
            Return CType(results(0),RespuestaConsultaLRFacturasRecibidasType)
        End Function

        Public Overloads Sub ConsultaLRFacturasRecibidasAsync(ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType)
            Me.ConsultaLRFacturasRecibidasAsync(ConsultaLRFacturasRecibidas1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFacturasRecibidasAsync(ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType, ByVal userState As Object)
            If (Me.ConsultaLRFacturasRecibidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRFacturasRecibidasOperationCompleted = AddressOf Me.OnConsultaLRFacturasRecibidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFacturasRecibidas", New Object() {ConsultaLRFacturasRecibidas1}, Me.ConsultaLRFacturasRecibidasOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFacturasRecibidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFacturasRecibidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFacturasRecibidasCompleted(Me, New ConsultaLRFacturasRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFactInformadasProveedor(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasProveedor", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasProveedor", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/ae"& _ 
                "at/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasProveedorType
            Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasProveedor", New Object() {ConsultaLRFactInformadasProveedor1})
            Return CType(results(0),RespuestaConsultaLRFactInformadasProveedorType)
        End Function

        Public Overloads Sub ConsultaLRFactInformadasProveedorAsync(ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType)
            Me.ConsultaLRFactInformadasProveedorAsync(ConsultaLRFactInformadasProveedor1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFactInformadasProveedorAsync(ByVal ConsultaLRFactInformadasProveedor1 As ConsultaLRFactInformadasProveedorType, ByVal userState As Object)
            If (Me.ConsultaLRFactInformadasProveedorOperationCompleted Is Nothing) Then
                Me.ConsultaLRFactInformadasProveedorOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasProveedorOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFactInformadasProveedor", New Object() {ConsultaLRFactInformadasProveedor1}, Me.ConsultaLRFactInformadasProveedorOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFactInformadasProveedorOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFactInformadasProveedorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFactInformadasProveedorCompleted(Me, New ConsultaLRFactInformadasProveedorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRFactInformadasAgrupadasProveedor(<System.Xml.Serialization.XmlElementAttribute("ConsultaLRFactInformadasAgrupadasProveedor", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
                "s/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaLRFactInformadasAgrupadasProveedor", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/ae"& _ 
                "at/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaLRFactInformadasAgrupadasProveedorType
            Dim results() As Object = Me.Invoke("ConsultaLRFactInformadasAgrupadasProveedor", New Object() {ConsultaLRFactInformadasAgrupadasProveedor1})
            Return CType(results(0),RespuestaConsultaLRFactInformadasAgrupadasProveedorType)
        End Function

        Public Overloads Sub ConsultaLRFactInformadasAgrupadasProveedorAsync(ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType)
            Me.ConsultaLRFactInformadasAgrupadasProveedorAsync(ConsultaLRFactInformadasAgrupadasProveedor1, Nothing)
        End Sub

        Public Overloads Sub ConsultaLRFactInformadasAgrupadasProveedorAsync(ByVal ConsultaLRFactInformadasAgrupadasProveedor1 As ConsultaLRFactInformadasAgrupadasProveedorType, ByVal userState As Object)
            If (Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted Is Nothing) Then
                Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted = AddressOf Me.OnConsultaLRFactInformadasAgrupadasProveedorOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRFactInformadasAgrupadasProveedor", New Object() {ConsultaLRFactInformadasAgrupadasProveedor1}, Me.ConsultaLRFactInformadasAgrupadasProveedorOperationCompleted, userState)
        End Sub

        Private Sub OnConsultaLRFactInformadasAgrupadasProveedorOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRFactInformadasAgrupadasProveedorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRFactInformadasAgrupadasProveedorCompleted(Me, New ConsultaLRFactInformadasAgrupadasProveedorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This only cancels the pending call started with the same userState object. Calls started
        ''' with another state keep running.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address counts as not local, and nothing is parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here instead of returning
            ' False, so a bad setting or Url value surfaces as an exception.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ' SuministroLRFacturasRecibidasCompletedEventHandler (written: the completion handler and result of siiService.SuministroLRFacturasRecibidas)
    Public Delegate Sub SuministroLRFacturasRecibidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRFacturasRecibidasCompletedEventArgs)

    Public Class SuministroLRFacturasRecibidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRFRecibidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRFRecibidasType)
            End Get
        End Property
    End Class

    ' AnulacionLRFacturasRecibidasCompletedEventHandler (written: the completion handler and result of siiService.AnulacionLRFacturasRecibidas)
    Public Delegate Sub AnulacionLRFacturasRecibidasCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRFacturasRecibidasCompletedEventArgs)

    Public Class AnulacionLRFacturasRecibidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaLRBajaFRecibidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaFRecibidasType)
            End Get
        End Property
    End Class

    ' ConsultaLRFacturasRecibidasCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFacturasRecibidas)
    Public Delegate Sub ConsultaLRFacturasRecibidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFacturasRecibidasCompletedEventArgs)

    Public Class ConsultaLRFacturasRecibidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFacturasRecibidasType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFacturasRecibidasType)
            End Get
        End Property
    End Class

    ' ConsultaLRFactInformadasProveedorCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasProveedor)
    Public Delegate Sub ConsultaLRFactInformadasProveedorCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasProveedorCompletedEventArgs)

    Public Class ConsultaLRFactInformadasProveedorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasProveedorType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFactInformadasProveedorType)
            End Get
        End Property
    End Class

    ' ConsultaLRFactInformadasAgrupadasProveedorCompletedEventHandler (written: the completion handler and result of siiService.ConsultaLRFactInformadasAgrupadasProveedor)
    Public Delegate Sub ConsultaLRFactInformadasAgrupadasProveedorCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRFactInformadasAgrupadasProveedorCompletedEventArgs)

    Public Class ConsultaLRFactInformadasAgrupadasProveedorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasAgrupadasProveedorType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaLRFactInformadasAgrupadasProveedorType)
            End Get
        End Property
    End Class

End Namespace
