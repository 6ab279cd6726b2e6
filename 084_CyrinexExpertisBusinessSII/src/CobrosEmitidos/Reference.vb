' Implements a SOAP client and the XML message classes for submitting and querying collection
' records (Cobros) tied to issued invoices. siiService inherits SoapHttpClientProtocol. Each
' synchronous method passes one bare document-literal argument to Invoke and casts the first
' result. Each Async method passes the argument to InvokeAsync along with a callback created on
' first use; that callback wraps the outcome in typed event args and raises the matching Completed
' event. Url and UseDefaultCredentials are shadowed so that default credentials switched on for a
' localhost endpoint are switched off again when the URL moves elsewhere, unless the caller set
' them. The remaining classes are field-backed properties whose XmlSerializer attributes fix
' element names, namespaces and nesting.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos
    
    ''' <summary>
    ''' The XmlInclude list registers these types with the serializer, so it can read and write
    ''' instances of them, or of derived types, where a base type is declared. The binding name and
    ''' namespace identify which WSDL binding the class targets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroCobrosEmitidas.wsdl"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
    Public Class siiService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for SuministroLRCobrosEmitidasAsync. It stays Nothing until the
        ''' first async call, and every later call reuses the same delegate.
        ''' </summary>
        Private SuministroLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for ConsultaLRCobrosEmitidasAsync, created lazily in the same way as
        ''' the one above.
        ''' </summary>
        Private ConsultaLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records that credential handling is decided by the caller, not by the localhost rule. It
        ''' becomes True when UseDefaultCredentials is assigned, or when the constructor's URL is
        ''' not local. While it is True, the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. It then chooses whether default Windows
        ''' credentials are used, based on whether that endpoint is a localhost address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment runs the shadowed Url setter. That setter only changes credentials
            ' when the previous base URL was itself local and the new one is not.
            Me.Url = My.MySettings.Default.Expertis_Business_SII_CobrosEmitidos_siiService
            ' Case 1: host localhost on port 8080 passes the test, so default credentials are
            ' enabled and the flag stays False. A later switch to a remote URL will then disable
            ' them. Case 2: any other endpoint sets the flag to True, so later Url changes never
            ' touch credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property, so this logic runs only when the object is used through
        ''' a siiService reference. Code holding a SoapHttpClientProtocol reference reaches the base
        ''' property directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the credentials were set
                ' implicitly by the constructor, and the new URL is not local. Example: moving
                ' from localhost on port 8080 to a remote host clears UseDefaultCredentials.
                ' Moving from one localhost port to another leaves it on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase so the explicit flag stays False. Assigning
                    ' Me.UseDefaultCredentials here would mark the value as caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any caller assignment is recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, the Url setter no longer resets credentials, even if the URL moves
                ' from local to remote.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on the completion callback of SuministroLRCobrosEmitidasAsync. Handlers receive
        ''' the response, the error or the cancellation flag.
        ''' </summary>
        Public Event SuministroLRCobrosEmitidasCompleted As SuministroLRCobrosEmitidasCompletedEventHandler
        
        ''' <summary>
        ''' Raised when ConsultaLRCobrosEmitidasAsync finishes. It carries a
        ''' RespuestaConsultaCobrosType result.
        ''' </summary>
        Public Event ConsultaLRCobrosEmitidasCompleted As ConsultaLRCobrosEmitidasCompletedEventHandler
        
        ''' <summary>
        ''' With Bare parameter style and Literal use, the argument becomes the SOAP body element
        ''' itself, named SuministroLRCobrosEmitidas in the request schema namespace. The return
        ''' type's attribute sets the element name expected in the response body. The SOAPAction
        ''' header is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SuministroLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
            "nes/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosEmitidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
            "aciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRCobrosEmitidasType
            ' Invoke serializes the argument, posts it, and deserializes the reply into an object
            ' array. A SOAP fault in the reply surfaces as a SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1})
            ' A bare single-result operation puts its response element at index 0.
            Return CType(results(0),RespuestaLRCobrosEmitidasType)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state. The call then cannot be singled out later
        ''' through CancelAsync.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas)
            Me.SuministroLRCobrosEmitidasAsync(SuministroLRCobrosEmitidas1, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the event args and is the key CancelAsync uses. Each call that
        ''' is pending at the same time needs its own state object.
        ''' </summary>
        Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas, ByVal userState As Object)
            ' Creates the delegate once on the first call, so repeated async calls do not allocate
            ' a new callback each time.
            If (Me.SuministroLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.SuministroLRCobrosEmitidasOperationCompleted = AddressOf Me.OnSuministroLRCobrosEmitidasOperationCompleted
            End If
            ' Returns at once. The outcome arrives later through
            ' OnSuministroLRCobrosEmitidasOperationCompleted on the synchronization context
            ' captured at this call.
            Me.InvokeAsync("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1}, Me.SuministroLRCobrosEmitidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs produced by InvokeAsync. Its Results, Error,
        ''' Cancelled and UserState are repackaged into the typed args.
        ''' </summary>
        Private Sub OnSuministroLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            ' SuministroLRCobrosEmitidasCompletedEvent is the backing delegate VB creates for the
            ' event. When no handler is attached, the response and any error are dropped without
            ' notice.
            If (Not (Me.SuministroLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SuministroLRCobrosEmitidasCompleted(Me, New SuministroLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Bare document-literal again. The parameter attribute gives no element name, so the
        ''' parameter name ConsultaCobros becomes the body element, in the query schema namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ConsultaLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacio"& _ 
            "nes/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaCobros As ConsultaCobrosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaCobros", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
            "aciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaCobrosType
            ' Same path as the submission call: serialize, send, deserialize. A fault is thrown,
            ' not returned.
            Dim results() As Object = Me.Invoke("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros})
            Return CType(results(0),RespuestaConsultaCobrosType)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it delegates with Nothing.
        ''' </summary>
        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType)
            Me.ConsultaLRCobrosEmitidasAsync(ConsultaCobros, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback pattern as SuministroLRCobrosEmitidasAsync, using its own
        ''' delegate field and event.
        ''' </summary>
        Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType, ByVal userState As Object)
            If (Me.ConsultaLRCobrosEmitidasOperationCompleted Is Nothing) Then
                Me.ConsultaLRCobrosEmitidasOperationCompleted = AddressOf Me.OnConsultaLRCobrosEmitidasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros}, Me.ConsultaLRCobrosEmitidasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ConsultaLRCobrosEmitidasCompleted only if a handler exists. Otherwise the result
        ''' is discarded.
        ''' </summary>
        Private Sub OnConsultaLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaLRCobrosEmitidasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaLRCobrosEmitidasCompleted(Me, New ConsultaLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this userState. Its Completed event then
        ''' reports Cancelled, and reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' No URL means not local, so the constructor takes the explicit branch.
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which then propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Root of the submission request. It inherits the header property Cabecera from
    ''' SuministroInformacionCobrosPagos and adds the list of records. AnonymousType means its XML
    ''' type is declared inline under the element of the same name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SuministroLRCobrosEmitidas
        Inherits SuministroInformacionCobrosPagos
        
        ''' <summary>
        ''' Backing array for RegistroLRCobros. Nothing serializes as no record elements at all.
        ''' </summary>
        Private registroLRCobrosField() As LRCobrosEmitidasType
        
        ''' <summary>
        ''' XmlElement on an array writes each item as a sibling RegistroLRCobros element with no
        ''' wrapping element. Three records give three consecutive elements.
        ''' </summary>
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
    
    ''' <summary>
    ''' One submitted record, pairing the identity of an issued invoice with the collections
    ''' recorded against it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LRCobrosEmitidasType
        
        ''' <summary>
        ''' Identifies which issued invoice the collections belong to.
        ''' </summary>
        Private idFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Collections for this invoice. They are written inside a Cobros wrapper, one Cobro child
        ''' per entry.
        ''' </summary>
        Private cobrosField() As DatosPagoCobroType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.idFacturaField
            End Get
            Set
                Me.idFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem gives a Cobros wrapper element containing Cobro children in another schema
        ''' namespace. With IsNullable False, a Nothing entry in the array is left out instead of
        ''' being written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Cobro", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
            "licaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd", IsNullable:=false)>  _
        Public Property Cobros() As DatosPagoCobroType()
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Invoice identity: the issuer, the series and number, and the issue date. The date is held as
    ''' a String and written exactly as given, so its format is the caller's responsibility.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Nested issuer element that carries only a NIF.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Sent verbatim. No date parsing or formatting happens on serialization.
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
    
    ''' <summary>
    ''' Anonymous inline type for the IDEmisorFactura element. Its single NIF string is serialized
    ''' as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    
    ''' <summary>
    ''' One line of a payments query response: the payment data together with who submitted it and
    ''' when.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Reuses DatosPagoCobroType, the same shape as a submitted collection.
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
    
    ''' <summary>
    ''' Date, amount, means and account of one payment or collection. Fecha and Importe are Strings,
    ''' so number and date formatting, including the decimal separator, is passed through unchanged
    ''' in both directions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DatosPagoCobroType
        
        Private fechaField As String
        
        ''' <summary>
        ''' Kept as text rather than a numeric type, so no rounding or culture conversion is
        ''' applied.
        ''' </summary>
        Private importeField As String
        
        Private medioField As MedioPagoType
        
        ''' <summary>
        ''' Account or other payment reference written alongside Medio, as free text.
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
    
    ''' <summary>
    ''' Submission metadata returned by queries: the presenter's NIF, the timestamp and the CSV
    ''' value, all as strings exactly as received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    ''' Query response line for additional properties: property data plus submission metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    ''' One property: its situation plus a cadastral reference held as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    ''' Query response line for collections: the collection data plus its submission metadata. It
    ''' mirrors RegistroRespuestaConsultaPagosType with a different element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    ''' Query response block for insurance-type operations: the counterparty, the operation key, the
    ''' total amount as text and an optional predecessor entity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' The counterparty can be identified by NIF or by a foreign ID, through
        ''' PersonaFisicaJuridicaType.Item.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Total amount kept as a string and passed through unchanged.
        ''' </summary>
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
    ''' Identifies a person or entity by name, an optional representative NIF, and either a NIF or a
    ''' foreign ID held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The runtime type decides which XML element is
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
        ''' The serializer chooses the element name from the value's type: a String is written as
        ''' NIF, an IDOtroType as IDOtro. Reading reverses the mapping. A value of any other type
        ''' makes serialization fail with InvalidOperationException.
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
    ''' Foreign identification: an optional country code, an ID type and the ID text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Paired with CodigoPais by the serializer's Specified naming convention. The CodigoPais
        ''' element is written only when this flag is True.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        Private iDField As String
        
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. On deserialization the serializer sets it True
        ''' when a CodigoPais element was present, so read the flag before trusting CodigoPais.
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
                Return Me.iDField
            End Get
            Set
                Me.iDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Domestic entity identified by name and NIF only. It is used for EntidadSucedida in the
    ''' insurance response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
End Namespace

Namespace CobrosEmitidos
    
    ''' <summary>
    ''' Body of the submission reply. It inherits the common reply fields from
    ''' RespuestaCobrosPagosType and adds one RespuestaLinea per submitted record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType
        
        ''' <summary>
        ''' Per-record outcomes. Nothing means the reply carried no line elements.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaCobroType
        
        ''' <summary>
        ''' Unwrapped repeated elements, so the array length equals the number of RespuestaLinea
        ''' elements received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base of the submission request, holding the header shared by collection and payment
    ''' submissions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SuministroInformacionCobrosPagos
        
        Private cabeceraField As CabeceraSiiCobrosPagos
        
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion data for SuministroLRCobrosEmitidasAsync, built by
    ''' OnSuministroLRCobrosEmitidasOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array from InvokeAsync. It can be Nothing when the call failed or was
        ''' cancelled.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts creation to this assembly. In practice only the completion callback
        ''' constructs it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Check Error and Cancelled before reading this property.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRCobrosEmitidasType
            Get
                ' Throws if the call failed (the Error is wrapped in a TargetInvocationException)
                ' or was cancelled (InvalidOperationException). When it throws, results is never
                ' indexed.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the deserialized response element, as in the synchronous method.
                Return CType(Me.results(0),RespuestaLRCobrosEmitidasType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion data for ConsultaLRCobrosEmitidasAsync, built by
    ''' OnConsultaLRCobrosEmitidasOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array handed over from InvokeCompletedEventArgs.Results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same contract as SuministroLRCobrosEmitidasCompletedEventArgs.Result: it throws on error
        ''' or cancellation, and otherwise returns element 0.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaCobrosType
            Get
                ' Guards the cast below. A failed or cancelled call never reaches the index.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaCobrosType)
            End Get
        End Property
    End Class
End Namespace
