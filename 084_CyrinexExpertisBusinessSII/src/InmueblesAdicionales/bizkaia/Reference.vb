' Provides a SOAP client for a remote service with two operations, plus the XML-mapped classes for
' their requests and responses. One operation submits a batch of additional-property records and
' the other queries them. A caller fills a SuministroLRInmueblesAdicionales with LRInmueblesType
' records, each pairing an invoice identifier with property details, or fills a query object. The
' caller then calls the blocking method or its Async twin. SoapHttpClientProtocol serializes the
' argument with XmlSerializer, using the element names and namespaces in the attributes, posts it
' to Url and turns the reply into the typed response. Async calls complete through one lazily
' created callback per operation, which raises a public event. The constructor, the Url setter and
' the UseDefaultCredentials setter share a flag that decides whether default credentials, switched
' on automatically for a localhost endpoint, are switched off again when the endpoint moves
' elsewhere.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace InmueblesAdicionales.bizkaia
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInmueblesAdicionales.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionInmuebles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaInmueblesType))>  _
    Partial Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback passed to InvokeAsync for submission calls. It is created on the first async
        ''' submission and reused afterwards, so every async submission on this instance completes
        ''' through OnSuministroLRInmueblesAdicionalesOperationCompleted.
        ''' </summary>
        Private SuministroLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for async query calls, built lazily and reused in the same way as the
        ''' submission callback, so each query completion goes through
        ''' OnConsultaLRInmueblesAdicionalesOperationCompleted.
        ''' </summary>
        Private ConsultaLRInmueblesAdicionalesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor itself has switched default credentials on for a
        ''' localhost endpoint and no caller has chosen a credential mode since. The Url setter
        ''' reads it to decide whether it may undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings, then picks the credential mode from that
        ''' endpoint; the Url setter relies on the flag left here.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url property, which at this point sees an empty base
            ' Url, so the local-endpoint test inside the setter fails and credentials are not
            ' touched during this first assignment.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_InmueblesAdicionales_bizkaia_siiService
            ' Example: a settings URL whose host is localhost on port 8080 passes the test, so
            ' default credentials are switched on and flagged as automatic. A remote host on port
            ' 443 fails it and leaves the base default in place.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, whose setter marks the choice as
                ' explicit, so the next line must run afterwards to mark it as automatic again;
                ' swapping the two lines would keep the flag true.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as an explicit choice, so later Url changes never
                ' alter the credential mode of this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local endpoint to a remote one can withdraw
        ''' the default credentials that the constructor switched on by itself.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the caller never
                ' chose a credential mode, and the new endpoint is not local. Example: moving from
                ' localhost port 5000 to a remote host clears default credentials, while moving
                ' from localhost port 5000 to localhost port 6000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not the shadowing one, so the flag stays
                    ' false and the constructor's choice is still treated as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the test because the test reads the old endpoint from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller, true or false, is recorded
        ''' as explicit and is never overridden by a later Url change.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From now on the Url setter leaves credentials alone for the rest of this
                ' instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once per async submission after the reply, fault or cancellation arrives.
        ''' Handlers receive the raw results array, the error, the cancelled flag and the caller's
        ''' userState.
        ''' </summary>
        Public Event SuministroLRInmueblesAdicionalesCompleted As SuministroLRInmueblesAdicionalesCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per async query on completion, carrying the same four pieces of completion
        ''' data as the submission event.
        ''' </summary>
        Public Event ConsultaLRInmueblesAdicionalesCompleted As ConsultaLRInmueblesAdicionalesCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the argument itself is the SOAP body element,
        ''' with no wrapper element around it, and the SOAPAction header is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute("SuministroLRInmueblesAdicionales", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRInmueblesAdicionales", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRInmueblesType
            ' Invoke serializes the argument under the element name and namespace given on the
            ' parameter, posts it to Url and blocks until the reply arrives. SOAP faults surface
            ' here as SoapException and transport failures as WebException.
            Dim results() As Object = Me.Invoke("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1})
            ' The first entry of the results array holds the response body element, already
            ' deserialized as the declared return type.
            Return CType(results(0),RespuestaLRInmueblesType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. With a Nothing state, the call
        ''' cannot be singled out later through CancelAsync.
        ''' </summary>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales)
            Me.SuministroLRInmueblesAdicionalesAsync(SuministroLRInmueblesAdicionales1, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the completion event and is the key CancelAsync uses to find
        ''' this pending call.
        ''' </summary>
        Public Overloads Sub SuministroLRInmueblesAdicionalesAsync(ByVal SuministroLRInmueblesAdicionales1 As SuministroLRInmueblesAdicionales, ByVal userState As Object)
            ' The delegate is created only once per instance; later async calls reuse it instead
            ' of allocating a new callback.
            If (Me.SuministroLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.SuministroLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnSuministroLRInmueblesAdicionalesOperationCompleted
            End If
            ' Returns at once; the base class posts the completion callback through the
            ' SynchronizationContext captured when the call was made, so in a UI application
            ' handlers run on the calling thread.
            Me.InvokeAsync("SuministroLRInmueblesAdicionales", New Object() {SuministroLRInmueblesAdicionales1}, Me.SuministroLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback. arg is the InvokeCompletedEventArgs produced by the base class; it
        ''' is repackaged into the operation-specific event arguments.
        ''' </summary>
        Private Sub OnSuministroLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            ' SuministroLRInmueblesAdicionalesCompletedEvent is the hidden backing field Visual
            ' Basic creates for the event. When no handler is attached, the result is dropped
            ' without building event arguments.
            If (Not (Me.SuministroLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole results array is passed on, along with Error and Cancelled, so
                ' handlers can tell a failed or cancelled call from a successful one.
                RaiseEvent SuministroLRInmueblesAdicionalesCompleted(Me, New SuministroLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding style as the submission call: literal, bare and with an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRInmueblesAdicionales(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaInmueblesAdicionales", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaInmueblesAdicionalesType
            ' Blocks until the query reply or a fault arrives; errors surface as exceptions
            ' exactly as in the submission call.
            Dim results() As Object = Me.Invoke("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales})
            Return CType(results(0),RespuestaConsultaInmueblesAdicionalesType)
        End Function
        
        ''' <summary>
        ''' Overload with a Nothing userState for callers that never cancel or tell calls apart.
        ''' </summary>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType)
            Me.ConsultaLRInmueblesAdicionalesAsync(ConsultaInmueblesAdicionales, Nothing)
        End Sub
        
        ''' <summary>
        ''' Query counterpart of the async submission; the userState plays the same role for event
        ''' matching and cancellation.
        ''' </summary>
        Public Overloads Sub ConsultaLRInmueblesAdicionalesAsync(ByVal ConsultaInmueblesAdicionales As ConsultaInmueblesAdicionalesType, ByVal userState As Object)
            ' Lazily creates the shared query callback on first use.
            If (Me.ConsultaLRInmueblesAdicionalesOperationCompleted Is Nothing) Then
                Me.ConsultaLRInmueblesAdicionalesOperationCompleted = AddressOf Me.OnConsultaLRInmueblesAdicionalesOperationCompleted
            End If
            ' Starts the query without blocking; completion arrives through
            ' OnConsultaLRInmueblesAdicionalesOperationCompleted.
            Me.InvokeAsync("ConsultaLRInmueblesAdicionales", New Object() {ConsultaInmueblesAdicionales}, Me.ConsultaLRInmueblesAdicionalesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the base completion arguments for the query event and discards them when
        ''' nothing is subscribed.
        ''' </summary>
        Private Sub OnConsultaLRInmueblesAdicionalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRInmueblesAdicionalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRInmueblesAdicionalesCompleted(Me, New ConsultaLRInmueblesAdicionalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's protected CancelAsync public. It cancels the pending call started
        ''' with the same userState, and that call's completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty input returns false before a Uri is built, so an unset endpoint is
            ' treated as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string;
            ' the exception reaches the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class SuministroLRInmueblesAdicionales
        Inherits SuministroInformacionInmuebles
        
        ''' <summary>
        ''' Root element of a submission request. The inherited base type supplies the shared header
        ''' part, and this class adds the batch of property records.
        ''' </summary>
        Private registroLRInmueblesAdicionalesField() As LRInmueblesType
        
        ''' <summary>
        ''' XmlElement on an array writes each record as a repeated RegistroLRInmueblesAdicionales
        ''' element directly under the root, with no wrapper element. A Nothing array writes no
        ''' records at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRInmueblesAdicionales")>  _
        Public Property RegistroLRInmueblesAdicionales() As LRInmueblesType()
            Get
                Return Me.registroLRInmueblesAdicionalesField
            End Get
            Set
                Me.registroLRInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class LRInmueblesType
        
        ''' <summary>
        ''' One submitted record: it identifies an issued invoice and lists the properties that
        ''' invoice concerns.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private datosInmuebleField() As DatosInmuebleType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem produces a DatosInmueble wrapper element with one DetalleInmueble child per
        ''' entry. Because IsNullable is false, Nothing entries in the array are skipped instead of
        ''' being written as nil elements.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Identifies an issued invoice by its issuer, its series and number, and its issue date;
        ''' this type is shared with the SuministroInformacion namespace.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The issue date is plain text and is written exactly as given, so the caller must format
        ''' it as the service expects; no date conversion happens here.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' An anonymous type, so it has no XML type name of its own and appears only as the
        ''' IDEmisorFactura element inside the invoice identifier.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' One record of a payments query reply: the payment data plus the metadata about who
        ''' submitted it and when.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPagoCobroType
        
        ''' <summary>
        ''' Payment or collection details, shared by the payments and collections reply records.
        ''' </summary>
        Private fechaField As String
        
        ''' <summary>
        ''' The amount is kept as text, so no numeric rounding or culture-specific formatting is
        ''' applied; it is written and read exactly as it appears in the XML.
        ''' </summary>
        Private importeField As String
        
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Account or other payment means, kept as text and not checked against Medio.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacion2Type
        
        ''' <summary>
        ''' Submission metadata returned with each queried record: presenter identifier, timestamp
        ''' and a verification code. All three are read verbatim as strings.
        ''' </summary>
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' The timestamp stays as text, so no parsing or time-zone handling is applied on the
        ''' client side.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' One record of an additional-property query reply. It reuses DatosInmuebleType from the
        ''' request side, so a property has the same XML shape in both directions.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' Location and cadastral reference of a property; used inside submitted records and
        ''' returned in query replies.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' The reference is free text here; no length or format check happens before serialization.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' One record of a collections query reply, built like the payments record but with the
        ''' data under a DatosCobro element.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Insurance-operation data inside a reply: counterparty, operation key, total amount and
        ''' an optional succeeded entity.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' The total is text, read verbatim with no numeric parsing.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Uses the single-identifier person type, which has only an NIF, unlike the counterparty,
        ''' which may carry either identifier form.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' A person or entity that is identified either by a domestic NIF or by a foreign
        ''' identifier, held in Item.
        ''' </summary>
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType; the runtime type decides which XML element is
        ''' written.
        ''' </summary>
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
        ''' XML choice: a String value is written as NIF and an IDOtroType value as IDOtro. When
        ''' reading, whichever element is present decides the type stored. Any other type makes
        ''' serialization fail with InvalidOperationException, and Nothing writes neither element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDOtroType
        
        ''' <summary>
        ''' Foreign identifier: optional country code, identifier kind and the identifier text.
        ''' </summary>
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' XmlSerializer writes CodigoPais only when this flag is true and sets it to true when the
        ''' element is read. Setting CodigoPais alone therefore omits the country from the XML.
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
        ''' XmlIgnore keeps the flag itself out of the XML; it only controls whether CodigoPais is
        ''' written.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' A person or entity identified only by an NIF, without the choice between identifier
        ''' forms that PersonaFisicaJuridicaType offers.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType
        
        ''' <summary>
        ''' One record of an insurance-operations query reply: operation data, submission metadata
        ''' and registration status.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' Registration status of a record: when it last changed, its state and, when present, an
        ''' error code and its description.
        ''' </summary>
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
        ''' Mapped as xs:integer but stored as a String, so values of any length pass through
        ''' without numeric overflow or conversion.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' One record of a travel-agency query reply, pairing the operation data with the
        ''' submission metadata and the registration status in the same layout as the insurance
        ''' record.
        ''' </summary>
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
End Namespace
