' A SOAP-over-HTTP client that submits records of payments made on received invoices and queries
' them back, together with the XML-serializable classes that carry those requests and responses.
' siiService sends a SuministroLRPagosRecibidas whose RegistroLRPagos array pairs each invoice
' identity (IDFacturaRecibidaNombreBCType) with its DatosPagoCobroType payments, and returns a
' RespuestaLRPagosRecibidasType; a query sends a ConsultaPagosType and returns a
' RespuestaConsultaPagosType. Each operation has a blocking form and an event-based asynchronous
' form, whose completion goes through a callback that is created on first use and then raises a
' public event. The endpoint URL is read from application settings at construction. The Url and
' UseDefaultCredentials setters share a flag that decides whether credentials turned on
' automatically for a localhost endpoint are turned off again when the URL moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client for the two operations of the siiBinding binding. The XmlInclude list tells the
''' serializer about additional types, such as the base of SuministroLRPagosRecibidas, so that
''' values whose runtime type differs from the declared type can be written and read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroPagosRecibidas.wsd"& _
    "l"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for asynchronous submissions. It is null until the first
    ''' SuministroLRPagosRecibidasAsync call, which sets it once; later calls reuse the same
    ''' delegate.
    ''' </summary>
    Private SuministroLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion callback for asynchronous queries. It is created lazily on the first
    ''' ConsultaLRPagosRecibidasAsync call, the same way as the submission callback.
    ''' </summary>
    Private ConsultaLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only while default credentials are those the constructor switched on for a localhost
    ''' endpoint. Any assignment through the shadowed UseDefaultCredentials setter makes it true,
    ''' and the constructor makes it true for any other endpoint, so the Url setter then leaves
    ''' credentials alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Credentials depend on the configured URL. A localhost endpoint on a port of 1024 or above
    ''' gets the process's default credentials, and that choice stays revocable; any other endpoint
    ''' starts with the flag marked explicit.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigning through the shadowed Url property runs its setter while the base URL is still
        ' unset, and IsLocalFileSystemWebService returns false for an empty value, so this first
        ' assignment never clears credentials.
        Me.Url = My.MySettings.Default.Expertis_Business_SII_PagosRecibidos_gipuzkoa_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that moving away from an automatically credentialed localhost
    ''' endpoint also drops those credentials.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Three conditions must all hold: the old base URL (not yet replaced) is a local
            ' endpoint, the credentials were never set explicitly, and the new value is not local.
            ' Example: if the constructor saw localhost:8080 and the caller now assigns a remote
            ' URL, default credentials are turned off. If the caller had set UseDefaultCredentials
            ' in between, they are kept.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes to the base property directly. Going through the shadowed setter would
                ' flip the explicit flag to true, which would stop this automatic reset from ever
                ' applying again.
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the caller made an explicit choice. Reading it
    ''' returns the base value unchanged.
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
    
    ''' <summary>
    ''' Raised once per SuministroLRPagosRecibidasAsync call when the exchange ends. Success, error
    ''' or cancellation are all reported through the event arguments, not by an exception.
    ''' </summary>
    Public Event SuministroLRPagosRecibidasCompleted As SuministroLRPagosRecibidasCompletedEventHandler
    
    ''' <summary>
    ''' Raised when a ConsultaLRPagosRecibidasAsync call ends, with the same success, error and
    ''' cancellation reporting as the submission event.
    ''' </summary>
    Public Event ConsultaLRPagosRecibidasCompleted As ConsultaLRPagosRecibidasCompletedEventHandler
    
    ''' <summary>
    ''' Blocking submission. With Bare parameter style the argument itself is serialized as the
    ''' whole SOAP body element, SuministroLRPagosRecibidas, and the reply body is read as
    ''' RespuestaLRPagosRecibidas. The empty action string sends an empty SOAPAction header.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRPagosRecibidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRPagosRecibidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRPagosRecibidas", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> RespuestaLRPagosRecibidasType
        ' Invoke serializes the request, posts it and waits for the reply. A SOAP fault comes back
        ' as a SoapException rather than as a result, so results(0) is reached only when a
        ' response body was deserialized.
        Dim results() As Object = Me.Invoke("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1})
        Return CType(results(0),RespuestaLRPagosRecibidasType)
    End Function
    
    ''' <summary>
    ''' Convenience overload that passes no user state. Completion can then only be matched to a
    ''' caller by the event itself, not by a token.
    ''' </summary>
    Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas)
        Me.SuministroLRPagosRecibidasAsync(SuministroLRPagosRecibidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the submission without blocking. userState is handed back unchanged in the completion
    ''' event and is also the key that CancelAsync uses to cancel this particular call.
    ''' </summary>
    Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas, ByVal userState As Object)
        If (Me.SuministroLRPagosRecibidasOperationCompleted Is Nothing) Then
            Me.SuministroLRPagosRecibidasOperationCompleted = AddressOf Me.OnSuministroLRPagosRecibidasOperationCompleted
        End If
        ' InvokeAsync returns immediately. When the exchange ends, the cached callback runs with
        ' an InvokeCompletedEventArgs carrying the results, the error, the cancelled flag and the
        ' user state.
        Me.InvokeAsync("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1}, Me.SuministroLRPagosRecibidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Bridges the protocol's completion callback to the public event. It copies results, error,
    ''' cancellation and user state into the typed event arguments without looking at them.
    ''' </summary>
    Private Sub OnSuministroLRPagosRecibidasOperationCompleted(ByVal arg As Object)
        ' SuministroLRPagosRecibidasCompletedEvent is the implicit backing delegate that Visual
        ' Basic creates for the event. It is Nothing when no handler is attached, and then the
        ' completion is dropped silently.
        If (Not (Me.SuministroLRPagosRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SuministroLRPagosRecibidasCompleted(Me, New SuministroLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Blocking query. The ConsultaPagos argument becomes the body element in the query namespace,
    ''' and the reply element RespuestaConsultaPagos is deserialized into a
    ''' RespuestaConsultaPagosType.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRPagosRecibidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> ByVal ConsultaPagos As ConsultaPagosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaPagos", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> RespuestaConsultaPagosType
        ' Same flow as the submission: a SOAP fault surfaces as an exception, otherwise the first
        ' result holds the deserialized response.
        Dim results() As Object = Me.Invoke("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos})
        Return CType(results(0),RespuestaConsultaPagosType)
    End Function
    
    ''' <summary>
    ''' Query overload without user state, so the call cannot be targeted individually by
    ''' CancelAsync.
    ''' </summary>
    Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType)
        Me.ConsultaLRPagosRecibidasAsync(ConsultaPagos, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the query asynchronously. The callback is created on first use, and userState travels
    ''' to the ConsultaLRPagosRecibidasCompleted event.
    ''' </summary>
    Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType, ByVal userState As Object)
        If (Me.ConsultaLRPagosRecibidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRPagosRecibidasOperationCompleted = AddressOf Me.OnConsultaLRPagosRecibidasOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos}, Me.ConsultaLRPagosRecibidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises ConsultaLRPagosRecibidasCompleted only when a handler is attached, and passes the
    ''' protocol's completion data through unchanged.
    ''' </summary>
    Private Sub OnConsultaLRPagosRecibidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRPagosRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRPagosRecibidasCompleted(Me, New ConsultaLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Exposed so callers can cancel a pending asynchronous call started with the same userState.
    ''' That call's completion event then reports it as cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether a URL points to a local development endpoint. Null or empty gives false.
    ''' Otherwise the host must equal "localhost" ignoring case, and the port must be 1024 or
    ''' higher.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw UriFormatException, which
        ' then propagates out of the constructor or the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for a submission, serialized as the SuministroLRPagosRecibidas root element through
''' an anonymous type. The fields it inherits from SuministroInformacionCobrosPagos come before the
''' records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class SuministroLRPagosRecibidas
    Inherits SuministroInformacionCobrosPagos
    
    Private registroLRPagosField() As LRPagosEmitidasType
    
    ''' <summary>
    ''' Without an array wrapper, each entry is written as its own RegistroLRPagos element directly
    ''' under the root. A null array writes no record elements at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRPagos")>  _
    Public Property RegistroLRPagos() As LRPagosEmitidasType()
        Get
            Return Me.registroLRPagosField
        End Get
        Set
            Me.registroLRPagosField = value
        End Set
    End Property
End Class

''' <summary>
''' One submitted record: the identity of a received invoice and the payments made against it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class LRPagosEmitidasType
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private pagosField() As DatosPagoCobroType
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a Pagos container holding one Pago element per entry, in the
    ''' SuministroInformacion namespace. Because IsNullable is false, null entries are not written
    ''' as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Pago", [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd", IsNullable:=false)>  _
    Public Property Pagos() As DatosPagoCobroType()
        Get
            Return Me.pagosField
        End Get
        Set
            Me.pagosField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies a received invoice by its issuer, the issuer's series and number, and the issue date.
''' The date is a String, so whatever format the caller supplies is sent as given, with no date
''' conversion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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

''' <summary>
''' Issuer block nested inside IDEmisorFactura: a name plus exactly one identifier, which is either
''' a national tax number or a foreign identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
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
    ''' A choice element: the runtime type of Item picks the element name. A String is written as
    ''' NIF and an IDOtroType as IDOtro, and when reading, the element name picks the type. Any
    ''' other type makes serialization fail with an InvalidOperationException, and Nothing writes
    ''' neither element.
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

''' <summary>
''' Foreign identifier: an optional country code, a kind of identifier and the identifier text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Paired with CodigoPais. An enum cannot be null, so this flag alone decides whether the
    ''' element is written.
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
    ''' XmlSerializer writes CodigoPais only when this is True, and sets it to True when it reads a
    ''' CodigoPais element. Leaving it False omits the country even if CodigoPais holds a value.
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

''' <summary>
''' One record returned by a payments query: the payment data together with the details of when and
''' by whom it was presented.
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

''' <summary>
''' One payment or collection: date, amount, means of payment and the account or other means used.
''' Fecha and Importe are Strings, so number and date formatting, such as the decimal separator, is
''' the caller's job and is not affected by culture during serialization.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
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

''' <summary>
''' Presentation details returned with each record: the presenter's tax number, the presentation
''' timestamp and the CSV value, all kept as text exactly as received.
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

''' <summary>
''' Query record for additional property data, paired with its presentation details. It has the same
''' shape as the payment record but holds a DatosInmuebleType.
''' </summary>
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

''' <summary>
''' Property data: its location as a SituacionInmuebleType and the cadastral reference as text.
''' </summary>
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

''' <summary>
''' Query record for a collection, with the same layout as RegistroRespuestaConsultaPagosType except
''' that the element is DatosCobro instead of DatosPago.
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

''' <summary>
''' Insurance-operation data returned by a query: the counterparty, the operation key, the total
''' amount as text and an optional succeeded entity.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType
    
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

''' <summary>
''' Counterparty with a name, an optional representative's tax number and one identifier. The
''' identifier choice works the same way as in IDFacturaRecibidaNombreBCTypeIDEmisorFactura.
''' </summary>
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
    
    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set
            Me.nIFRepresentanteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A String in Item is written as NIF and an IDOtroType as IDOtro. On reading, whichever
    ''' element is present decides which of the two types Item receives.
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

''' <summary>
''' Entity identified only by name and tax number. It has no foreign-identifier choice, unlike
''' PersonaFisicaJuridicaType.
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

''' <summary>
''' Query record for insurance operations. Besides the data and presentation details, it carries the
''' registry state in an EstadoFactura2Type.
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
    
    Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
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

''' <summary>
''' Registry state of a returned record: when it was last modified, its state value, and an error
''' code and description when the state reports one.
''' </summary>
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
    
    ''' <summary>
    ''' Kept as a String although the element is typed xs:integer in the XML, so the code is carried
    ''' as text and no numeric conversion takes place in this class.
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

''' <summary>
''' Query record for travel-agency operations. Its data reuses RespuestaCobrosMetalicoType and comes
''' with presentation details and a registry state.
''' </summary>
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

''' <summary>
''' Counterparty and total amount for cash collections, plus an optional succeeded entity.
''' RegistroRespuestaConsultaAgenciasViajesType also uses it. ImporteTotal is text, so no numeric
''' rounding or formatting happens here.
''' </summary>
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
