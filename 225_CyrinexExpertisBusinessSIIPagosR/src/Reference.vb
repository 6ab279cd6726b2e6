' Builds a SOAP client and the XML-mapped message classes used to submit and query payment records
' attached to received invoices. siiService inherits SoapHttpClientProtocol. Its blocking methods
' pass one request object to Invoke and cast the first result back. Its Async methods go through
' InvokeAsync and a callback created on first use, and that callback raises a completion event.
' Url and UseDefaultCredentials share one flag, so moving from a localhost endpoint to a remote
' one drops default credentials unless the caller chose them. The other classes are property
' holders whose attributes fix element names, namespaces and choice elements for XmlSerializer.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute ties the SOAP operations below to a named WSDL binding. Each XmlInclude
''' registers a type with the serializer up front, so derived or polymorphic message types can be
''' written and read through this proxy without being declared on any method signature.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="siiBinding", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroPagosRecibidas.wsdl"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistroSii)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInformacion)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SuministroInformacionCobrosPagos)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaCobrosPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaType))>  _
Public Class siiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for the submit operation. It stays Nothing until the first asynchronous
    ''' submit, and after that the same delegate is reused for every later call.
    ''' </summary>
    Private SuministroLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultaLRPagosRecibidasOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the credential choice counts as the caller's own. It is false only when the
    ''' constructor itself turned default credentials on for a localhost endpoint. The Url setter
    ''' reads this flag to decide whether a change of endpoint may turn those credentials off again.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Assigning Url here runs the shadowing setter. At that point the base Url is still empty, so
    ''' the localhost test on the old value is false and the setter never touches credentials during
    ''' construction.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_SII_PagosRecibidos_siiService
        ' Example: a configured URL with host localhost and port 8080 passes the test, so default
        ' credentials are switched on automatically. A remote host, or localhost on port 80, goes
        ' to the Else branch.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' This must come after the assignment above. The shadowing UseDefaultCredentials
            ' setter just set the flag to True, and resetting it here marks the choice as
            ' automatic rather than the caller's.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote endpoint, any credential setting is treated as deliberate, so later Url
            ' changes never alter UseDefaultCredentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows hides the base property only when the object is reached through a siiService
    ''' reference. Code that sets Url through a SoapHttpClientProtocol reference skips this
    ''' credential logic.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current URL is localhost on a port of 1024 or
            ' above, the credentials were enabled automatically, and the new URL is not such a
            ' localhost URL. Example: moving from localhost:8080 to a remote host with the flag
            ' false turns default credentials off. With the flag true, they stay as they are.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes through MyBase, so the explicit-choice flag stays false. The
                ' shadowing setter would have marked it true.
                MyBase.UseDefaultCredentials = false
            End If
            ' The base URL is replaced only after the old value has been tested, because the check
            ' above depends on the previous endpoint.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Any assignment, even one that repeats the current value, marks the choice as
            ' explicit, so later Url changes leave it alone.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised on the thread-pool or synchronization context that InvokeAsync uses, once an
    ''' asynchronous submit finishes, fails or is cancelled.
    ''' </summary>
    Public Event SuministroLRPagosRecibidasCompleted As SuministroLRPagosRecibidasCompletedEventHandler
    
    Public Event ConsultaLRPagosRecibidasCompleted As ConsultaLRPagosRecibidasCompletedEventHandler
    
    ''' <summary>
    ''' The empty SoapAction, literal use and bare style make the request object itself the body
    ''' element, named SuministroLRPagosRecibidas. The reply body element,
    ''' RespuestaLRPagosRecibidas, is deserialized directly as the return value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SuministroLRPagosRecibidas(<System.Xml.Serialization.XmlElementAttribute("SuministroLRPagosRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
            "s/es/aeat/ssii/fact/ws/SuministroLR.xsd")> ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas) As <System.Xml.Serialization.XmlElementAttribute("RespuestaLRPagosRecibidas", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
            "s/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> RespuestaLRPagosRecibidasType
        ' Invoke finds the method metadata by this exact name, so the string must match the method
        ' name. It serializes the argument, posts the request, and throws SoapException on a SOAP
        ' fault rather than returning a result.
        Dim results() As Object = Me.Invoke("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1})
        ' Element 0 holds the deserialized return value. The bare style gives this operation no
        ' out parameters, so the array has no other useful entries.
        Return CType(results(0),RespuestaLRPagosRecibidasType)
    End Function
    
    Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas)
        ' Passes Nothing as the user state. Cancelling such a call later has to be done with
        ' CancelAsync(Nothing).
        Me.SuministroLRPagosRecibidasAsync(SuministroLRPagosRecibidas1, Nothing)
    End Sub
    
    Public Overloads Sub SuministroLRPagosRecibidasAsync(ByVal SuministroLRPagosRecibidas1 As SuministroLRPagosRecibidas, ByVal userState As Object)
        ' The delegate is created only on first use and then cached in its field, so repeated
        ' calls don't allocate a new callback.
        If (Me.SuministroLRPagosRecibidasOperationCompleted Is Nothing) Then
            Me.SuministroLRPagosRecibidasOperationCompleted = AddressOf Me.OnSuministroLRPagosRecibidasOperationCompleted
        End If
        ' Returns at once. Unlike the blocking method, failures don't throw here; they come back
        ' through the Error property of the completion event. The userState value identifies this
        ' call for CancelAsync and is returned in the event arguments.
        Me.InvokeAsync("SuministroLRPagosRecibidas", New Object() {SuministroLRPagosRecibidas1}, Me.SuministroLRPagosRecibidasOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs that InvokeAsync builds and rewraps them in the
    ''' operation's own event-argument type.
    ''' </summary>
    Private Sub OnSuministroLRPagosRecibidasOperationCompleted(ByVal arg As Object)
        ' SuministroLRPagosRecibidasCompletedEvent is the hidden delegate field that Visual Basic
        ' creates for the event. When nobody has subscribed it is Nothing, and the result of the
        ' call is simply dropped.
        If (Not (Me.SuministroLRPagosRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on unchanged, so handlers must
            ' check Error and Cancelled before reading the result.
            RaiseEvent SuministroLRPagosRecibidasCompleted(Me, New SuministroLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The parameter attribute gives only a namespace, so the request element takes its name from
    ''' the parameter, ConsultaPagos. Renaming the parameter would change the XML sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ConsultaLRPagosRecibidas(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
            "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> ByVal ConsultaPagos As ConsultaPagosType) As <System.Xml.Serialization.XmlElementAttribute("RespuestaConsultaPagos", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
            "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> RespuestaConsultaPagosType
        ' The operation name again has to match the method name for Invoke to find its metadata. A
        ' SOAP fault surfaces as an exception, as with the submit operation.
        Dim results() As Object = Me.Invoke("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos})
        Return CType(results(0),RespuestaConsultaPagosType)
    End Function
    
    Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType)
        ' Same as the submit overload: the user state is Nothing, so this call can be cancelled
        ' only with CancelAsync(Nothing).
        Me.ConsultaLRPagosRecibidasAsync(ConsultaPagos, Nothing)
    End Sub
    
    Public Overloads Sub ConsultaLRPagosRecibidasAsync(ByVal ConsultaPagos As ConsultaPagosType, ByVal userState As Object)
        ' This is a separate cached callback from the submit one, so the two operations raise
        ' their own completion events.
        If (Me.ConsultaLRPagosRecibidasOperationCompleted Is Nothing) Then
            Me.ConsultaLRPagosRecibidasOperationCompleted = AddressOf Me.OnConsultaLRPagosRecibidasOperationCompleted
        End If
        ' Several queries can run at once. A distinct userState for each lets handlers and
        ' CancelAsync tell them apart.
        Me.InvokeAsync("ConsultaLRPagosRecibidas", New Object() {ConsultaPagos}, Me.ConsultaLRPagosRecibidasOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultaLRPagosRecibidasOperationCompleted(ByVal arg As Object)
        ' Without subscribers the query result is discarded, just as in the submit path.
        If (Not (Me.ConsultaLRPagosRecibidasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ConsultaLRPagosRecibidasCompleted(Me, New ConsultaLRPagosRecibidasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending asynchronous calls that were started with this user state. Their
    ''' completion events still fire, with Cancelled set to true.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Tests only the URL's host and port and never looks at the file system. It returns true just
    ''' for host localhost, in any letter case, on a port of 1024 or higher.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            ' A null or empty URL counts as non-local, which is what makes the first Url
            ' assignment in the constructor a no-op for credentials.
            Return false
        End If
        ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
        ' exception reaches callers of the constructor and of the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Examples: localhost on port 8080 gives True; LOCALHOST on port 1024 gives True;
        ' localhost on port 80 gives False; a loopback IP address gives False, because only the
        ' host name is compared.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

''' <summary>
''' The request body for the submit operation. It is an anonymous type, so it is written only as the
''' named body element and never as a schema type of its own. Any header data comes from its base
''' class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Public Class SuministroLRPagosRecibidas
    Inherits SuministroInformacionCobrosPagos
    
    ''' <summary>
    ''' Each entry pairs one received invoice with the payments reported against it.
    ''' </summary>
    Private registroLRPagosField() As LRPagosEmitidasType
    
    ''' <summary>
    ''' Because this is an element rather than an array attribute, every entry is written as its own
    ''' RegistroLRPagos element directly under the request, with no wrapping list element.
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
''' One submitted record: the invoice it refers to plus the list of payments made against it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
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
    ''' Written as a Pagos wrapper element holding one Pago element per entry, in a different
    ''' namespace from the wrapper. IsNullable false means null entries are not written with an
    ''' xsi:nil marker.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Pago", [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd", IsNullable:=false)>  _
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
''' Identifies a received invoice by issuer, issuer's series number and issue date. The date is
''' plain text, so the caller must supply it already in the format the service expects.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
''' The issuer part of an invoice identifier: a name plus exactly one identity element, either a
''' national tax number or a foreign identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' The serializer chooses the element name from the runtime type of Item: a String is written
    ''' as NIF and an IDOtroType as IDOtro. Any other type makes serialization fail. When reading,
    ''' Item holds whichever of the two elements arrived.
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
''' A foreign or non-standard identity: an optional country code, the kind of identifier, and the
''' identifier text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Holds the CodigoPaisSpecified value. While it is False, CodigoPais is left out of the XML
    ''' even if it was assigned. It must be set to True for the country code to be sent.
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
    ''' Kept off the wire by XmlIgnore. The serializer reads it through the name-plus-Specified
    ''' convention, and on deserialization sets it to True when a country code element is present.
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
''' One payment returned by a query, together with the data recorded when it was filed.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
''' One payment or collection entry. Date and amount are kept as text and written exactly as given,
''' so number and date formatting are the caller's job.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
''' The filing receipt attached to query results: who filed, when, and the verification code
''' returned for that filing. All three are stored as the text the service sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
''' A query result entry for additional property data, with its filing details.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
''' Property location plus its cadastral reference. The reference is plain text and is not checked
''' here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
''' A query result entry for one collection, with the same filing details as the payment variant.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
''' Insurance operation data returned by a query: the counterparty, the operation key, the total
''' amount as text, and an optional predecessor entity.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
''' A person or legal entity with an optional representative's tax number, and the same
''' NIF-or-IDOtro choice that the invoice issuer uses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
    ''' As with the issuer type, a String in Item becomes a NIF element and an IDOtroType becomes an
    ''' IDOtro element. Other types cannot be serialized.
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
''' An entity that can be identified only by name and national tax number, with no
''' foreign-identifier choice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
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
''' A query result entry for insurance operations, adding the record's current registration state to
''' the data and filing details.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
''' Registration state of a stored record: last change time, state value, and an error code with its
''' description when the record was not accepted.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
    ''' The XML data type is declared as integer while the value is held as text, so the code is
    ''' passed through as a string rather than parsed into a number.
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
''' A query result entry for travel agency operations, carrying the operation data, its filing
''' details and its current registration state.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
    "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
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
