' Provides a SOAP client for two web-service operations, one that sends a
' SuministroLRCobrosEmitidas batch and one that sends a ConsultaCobrosType query, together with
' the XML-serializable classes that make up their message bodies. The siiService class reads its
' endpoint from an application setting and sends each request through the base protocol's Invoke
' or InvokeAsync. The synchronous methods cast the first result back to the declared response
' type. For the asynchronous path, each operation keeps one cached callback that turns the base
' class's completion arguments into a typed event. The data classes are plain field-backed
' properties whose XML attributes fix element names, namespaces and shapes, so renaming a property
' or dropping an attribute changes what goes on the wire.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XmlInclude list tells the serializer about these extra types up front, so instances of them
''' can be written where a base type is declared in a message; the binding attribute names the
''' binding whose operations the methods below call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroCobrosEmitidas.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegate for the submit operation, created on the first asynchronous call and
    ''' then reused by every later call on this instance.
    ''' </summary>
    Private SuministroLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for the query operation, created lazily in the same way as the submit
    ''' one.
    ''' </summary>
    Private ConsultaLRCobrosEmitidasOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor switched on default credentials by itself for a local
    ''' endpoint; any write through the UseDefaultCredentials property below sets it to true.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' The endpoint comes from settings rather than a parameter, so callers who need another
    ''' address must assign Url after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' This assignment goes through the shadowed Url setter below, which may adjust credentials
        ' before the base URL changes.
        Me.Url = My.MySettings.Default.Expertis_Business_SII_CobrosEmitidos_bizkaia_siiService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' Any non-local endpoint marks credentials as caller-controlled, so later Url changes
            ' never reset them.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Declared Shadows, so this logic only runs when the object is reached through a
    ''' siiService-typed reference; code holding it as a SoapHttpClientProtocol calls the base
    ''' property and skips the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current URL is local, its credentials were
            ' switched on automatically rather than by the caller, and the new URL is not local.
            ' Only then are default credentials turned off, so the automatic choice made for a
            ' local endpoint does not carry over to a remote one.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes to MyBase rather than Me so the explicit flag stays false; going through
                ' the shadowed property would mark the change as a caller's choice.
                MyBase.UseDefaultCredentials = false
            End If
            ' The URL is replaced only after the check, because the check reads the old value from
            ' MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any set through this property counts as an explicit choice, after which the Url setter
    ''' leaves credentials alone.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The value is applied before the flag is set, and both happen on every write, even
            ' when the value is unchanged.
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised from OnSuministroLRCobrosEmitidasOperationCompleted once an asynchronous submit call
    ''' finishes, fails or is cancelled.
    ''' </summary>
    Public Event SuministroLRCobrosEmitidasCompleted As SuministroLRCobrosEmitidasCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnConsultaLRCobrosEmitidasOperationCompleted when an asynchronous query call
    ''' ends.
    ''' </summary>
    Public Event ConsultaLRCobrosEmitidasCompleted As ConsultaLRCobrosEmitidasCompletedEventHandler
    
    ''' <summary>
    ''' Literal use with Bare parameter style means the argument is written as the SOAP body element
    ''' itself, under the element name and namespace given on the parameter, and the reply body is
    ''' read as the element named on the return value; the SOAPAction is empty.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRCobrosEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRCobrosEmitidas", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> RespuestaLRCobrosEmitidasType
        ' The string passed to Invoke must match this method's name, because the base class uses
        ' it to look up the attributes above; the reply's single body element arrives as
        ' results(0), and a SOAP fault comes back as an exception from Invoke.
        Dim results() As Object = Me.Invoke("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1})
        Return CType(results(0),RespuestaLRCobrosEmitidasType)
    End Function
    
    ''' <summary>
    ''' Shorthand for the overload below with no user state, so the call cannot be told apart from
    ''' other state-less calls in the completion event or through CancelAsync.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas)
        Me.SuministroLRCobrosEmitidasAsync(SuministroLRCobrosEmitidas1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns as soon as the request is queued; the result arrives later through the
    ''' SuministroLRCobrosEmitidasCompleted event.
    ''' </summary>
    Public Overloads Sub SuministroLRCobrosEmitidasAsync(ByVal SuministroLRCobrosEmitidas1 As SuministroLRCobrosEmitidas, ByVal userState As Object)
        ' The delegate is built once and cached in the field, so repeated calls do not allocate a
        ' new callback each time.
        If (Me.SuministroLRCobrosEmitidasOperationCompleted Is Nothing) Then
            Me.SuministroLRCobrosEmitidasOperationCompleted = AddressOf Me.OnSuministroLRCobrosEmitidasOperationCompleted
        End If
        ' The userState travels with the call and comes back in the event arguments; it is also
        ' the key that CancelAsync uses to find this call.
        Me.InvokeAsync("SuministroLRCobrosEmitidas", New Object() {SuministroLRCobrosEmitidas1}, Me.SuministroLRCobrosEmitidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion callback handed to InvokeAsync; it receives the base class's completion arguments
    ''' boxed as Object.
    ''' </summary>
    Private Sub OnSuministroLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
        ' SuministroLRCobrosEmitidasCompletedEvent is the hidden field that Visual Basic creates
        ' for the event; it is Nothing while no handler is attached, in which case the outcome is
        ' dropped without building event arguments.
        If (Not (Me.SuministroLRCobrosEmitidasCompletedEvent) Is Nothing) Then
            ' The callback argument is always an InvokeCompletedEventArgs from InvokeAsync, so the
            ' direct cast is expected to succeed.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies the raw results array, the error, the cancelled flag and the user state into
            ' the typed arguments, with this client as the sender.
            RaiseEvent SuministroLRCobrosEmitidasCompleted(Me, New SuministroLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same Literal, Bare binding as the submit operation: the query object itself becomes the body
    ''' element, named after its parameter, and the reply element is read under its own name and
    ''' namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRCobrosEmitidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> ByVal ConsultaCobros As ConsultaCobrosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaCobros", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> RespuestaConsultaCobrosType
        ' As with the submit call, the method-name string must match this function, and a fault is
        ' raised as an exception rather than returned.
        Dim results() As Object = Me.Invoke("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros})
        Return CType(results(0),RespuestaConsultaCobrosType)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as user state, so this call cannot be cancelled separately from other
    ''' state-less calls.
    ''' </summary>
    Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType)
        Me.ConsultaLRCobrosEmitidasAsync(ConsultaCobros, Nothing)
    End Sub
    
    ''' <summary>
    ''' Mirrors the submit pattern: caches its own completion delegate and hands the query object to
    ''' InvokeAsync without waiting.
    ''' </summary>
    Public Overloads Sub ConsultaLRCobrosEmitidasAsync(ByVal ConsultaCobros As ConsultaCobrosType, ByVal userState As Object)
        If (Me.ConsultaLRCobrosEmitidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRCobrosEmitidasOperationCompleted = AddressOf Me.OnConsultaLRCobrosEmitidasOperationCompleted
        End If
        Me.InvokeAsync("ConsultaLRCobrosEmitidas", New Object() {ConsultaCobros}, Me.ConsultaLRCobrosEmitidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises ConsultaLRCobrosEmitidasCompleted only when a handler is attached, checked through
    ''' the event's hidden backing field.
    ''' </summary>
    Private Sub OnConsultaLRCobrosEmitidasOperationCompleted(ByVal arg As Object)
        If (Not (Me.ConsultaLRCobrosEmitidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed arguments get the same four values as in the submit case, taken from the
            ' base class's completion data.
            RaiseEvent ConsultaLRCobrosEmitidasCompleted(Me, New ConsultaLRCobrosEmitidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels only pending calls started with the same userState
    ''' object.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and whose
    ''' port is 1024 or higher.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A missing URL counts as not local, so the Uri constructor below is never reached with
        ' Nothing.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw, and that exception reaches
        ' the constructor or the Url setter that called this function.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' Request body for the submit operation; AnonymousType means the serializer treats it as the
''' inline type of its element rather than as a named schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class SuministroLRCobrosEmitidas
    Inherits SuministroInformacionCobrosPagos
    
    ''' <summary>
    ''' Holds the records sent in one submit call; Nothing or an empty array produces no record
    ''' elements.
    ''' </summary>
    Private registroLRCobrosField() As LRCobrosEmitidasType
    
    ''' <summary>
    ''' A plain XmlElement on an array writes each item as its own repeated RegistroLRCobros
    ''' element, with no wrapper element around them.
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
''' One submitted record, made of an invoice identity and the list of payment entries that belong to
''' it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRCobrosEmitidasType
    
    ''' <summary>
    ''' Identifies which invoice the payment entries in Cobros refer to.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    Private cobrosField() As DatosPagoCobroType
    
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as a Cobros wrapper element that holds one Cobro child per entry, in a different
    ''' namespace from the wrapper; with IsNullable false, Nothing entries in the array are skipped
    ''' rather than written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Cobro", [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd", IsNullable:=false)>  _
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
''' Identifies an invoice by issuer, series number and issue date; every part is plain text, so no
''' date or number formatting happens here and callers must supply text in the form the service
''' expects.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCType
    
    Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as a String, so the serializer writes exactly the text assigned, with no date
    ''' conversion.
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
''' Inline type of the IDEmisorFactura element, carrying only the issuer's NIF string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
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
''' Pairs one payment entry, as returned by a query, with the presentation data recorded for it.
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

''' <summary>
''' One payment entry; the date and amount are Strings, so decimal separators and date layout are
''' whatever the caller puts in, and nothing is validated on assignment.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    Private fechaField As String
    
    Private importeField As String
    
    ''' <summary>
    ''' Typed as MedioPagoType, whose definition is not in this document.
    ''' </summary>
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
''' Presentation details returned with query results: the presenter's NIF, a timestamp and a CSV
''' value, all kept as unparsed text.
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

''' <summary>
''' Pairs the DatosInmuebleType data for one reply entry with its presentation details.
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

''' <summary>
''' Holds a SituacionInmuebleType value together with the ReferenciaCatastral text; both are passed
''' through unchanged.
''' </summary>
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

''' <summary>
''' Query reply entry that pairs one DatosPagoCobroType under the DatosCobro element with its
''' presentation details; it has the same shape as RegistroRespuestaConsultaPagosType, differing
''' only in element name.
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

''' <summary>
''' Reply data that combines a counterpart, a ClaveOperacionType key, a total amount kept as text
''' and an optional EntidadSucedida.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
''' Names a party and identifies it through Item, which holds either a plain NIF string or an
''' IDOtroType.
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
    ''' The serializer picks the element name from the runtime type of Item: a String is written as
    ''' NIF and an IDOtroType as IDOtro. Reading reverses the mapping, and assigning any other type
    ''' makes serialization fail.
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
''' Foreign-style identifier with an optional country code, an identifier type and the identifier
''' text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Companion flag for CodigoPais: while it is False the country element is left out whatever
    ''' value CodigoPais holds, and when reading, the serializer sets it True only if the element
    ''' was present.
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
    ''' XmlIgnore keeps the flag itself off the wire; it only steers whether CodigoPais is written.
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
''' Party identified by a name and a NIF only, used as EntidadSucedida in several reply types.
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

''' <summary>
''' Reply entry that pairs RespuestaOperacionesSegurosType data with its presentation details and an
''' EstadoFactura2Type state.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
''' Registration state of one reply entry: last-change timestamp, an EstadoRegistroSIIType value and
''' an error code with its description.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
    ''' The code stays a String while the attribute maps it to the schema integer type, so long
    ''' digit strings are never squeezed into a fixed-size number.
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
''' Reply entry whose data reuses RespuestaCobrosMetalicoType, plus presentation details and an
''' EstadoFactura2Type state.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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
''' Shared data shape for two reply kinds: a counterpart, a total amount kept as text and an
''' optional EntidadSucedida.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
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

''' <summary>
''' Reply entry pairing RespuestaCobrosMetalicoType data with presentation details and an
''' EstadoFactura2Type state; the same parts as the RegistroRespuestaConsultaAgenciasViajesType
''' entry, but under different element names.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaCobrosMetalicoType
    
    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoCobroMetalicoField As EstadoFactura2Type
    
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
