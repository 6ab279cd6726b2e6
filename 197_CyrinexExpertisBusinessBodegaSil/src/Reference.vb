' A SOAP client proxy sends one request message to a remote endpoint and returns the typed
' response, either by a blocking call or by an asynchronous call that raises a completion event.
' XML-serializable classes describe the request: a root with a header and body, plus establishment
' data nested in the header. The constructor reads the endpoint URL from application settings. The
' Url and UseDefaultCredentials overrides share one flag, so default credentials switched on for a
' localhost endpoint are switched off when the URL moves elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="IEST2V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
    "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")>  _
Partial Public Class IEST2V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Created on the first asynchronous call and reused for every later one.
    ''' </summary>
    Private IEST2V1OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' False only when the constructor itself enabled default credentials for a local URL; any
    ''' explicit set through UseDefaultCredentials, or a non-local starting URL, makes it true.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' For example, a configured URL with host localhost and port 8080 passes the local test, so
    ''' default credentials are on and the flag stays false; a remote host leaves credentials
    ''' untouched and marks them as decided.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.Url = Global.Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosTabaco_Consulta_IEST2V1Service
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Default credentials are cleared only on a move from a local URL to a non-local one,
            ' and only if the constructor turned them on, so a caller's explicit choice is kept.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            ' Assigned after the check, because the check reads the old base URL.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' From here on, Url changes no longer reset the credential setting.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event IEST2V1Completed As IEST2V1CompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function IEST2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _ 
                "eat/adsi/lico/ws/v1/consultas/tab/IEST2V1Ent.xsd")> ByVal IEST2V1Ent As IEST2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
        "/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")> IEST2V1SalType
        ' Invoke serializes the single argument as the bare message body and returns the decoded
        ' output parts; the response is the first element.
        Dim results() As Object = Me.Invoke("IEST2V1", New Object() {IEST2V1Ent})
        Return CType(results(0),IEST2V1SalType)
    End Function
    
    Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent)
        Me.IEST2V1Async(IEST2V1Ent, Nothing)
    End Sub
    
    ''' <summary>
    ''' The userState is handed back in the completion event and is the key CancelAsync uses to find
    ''' this call.
    ''' </summary>
    Public Overloads Sub IEST2V1Async(ByVal IEST2V1Ent As IEST2V1Ent, ByVal userState As Object)
        If (Me.IEST2V1OperationCompleted Is Nothing) Then
            Me.IEST2V1OperationCompleted = AddressOf Me.OnIEST2V1OperationCompleted
        End If
        Me.InvokeAsync("IEST2V1", New Object() {IEST2V1Ent}, Me.IEST2V1OperationCompleted, userState)
    End Sub
    
    Private Sub OnIEST2V1OperationCompleted(ByVal arg As Object)
        ' With no handler attached, the completion, including any error, is dropped without
        ' notice.
        If (Not (Me.IEST2V1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are copied alongside the results so handlers can check them
            ' before reading the response.
            RaiseEvent IEST2V1Completed(Me, New IEST2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Only forwards to the base class, which cancels the pending call registered with the same
    ''' userState.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Nothing returns false before any Uri is built; a relative or malformed string makes the Uri
    ''' constructor throw instead.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        ' The host match ignores case, and privileged ports are excluded: localhost on port 80
        ' gives false, while localhost on port 8080 gives true.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/consultas/tab/IEST2V1Ent.xsd")>  _
Partial Public Class IEST2V1Ent
    Inherits Object
    
    Private cabeceraField As CabeceraMensajeType
    
    Private cuerpoField As CuerpoConsultaTyPe
    
    Private idField As String
    
    Private testField As String
    
    ''' <summary>
    ''' Serialized as a child element holding the message identifier and establishment data.
    ''' </summary>
    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As CuerpoConsultaTyPe
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an XML attribute on the root element, not as a child element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also an attribute; when the value is Nothing, the attribute is left out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Test() As String
        Get
            Return Me.testField
        End Get
        Set
            Me.testField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class CabeceraMensajeType
    Inherits Object
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' IsNullable makes a Nothing value appear as an empty element marked nil, rather than being
    ''' omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IdentificadorMensaje() As String
        Get
            Return Me.identificadorMensajeField
        End Get
        Set
            Me.identificadorMensajeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Without IsNullable, a Nothing value leaves this element out of the message.
    ''' </summary>
    Public Property DatosEstablecimiento() As DatosEstablecimientoType
        Get
            Return Me.datosEstablecimientoField
        End Get
        Set
            Me.datosEstablecimientoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class DatosEstablecimientoType
    Inherits Object
    
    Private nIFEsField As String
    
    Private synoLorEsField As String
    
    Public Property NIFEs() As String
        Get
            Return Me.nIFEsField
        End Get
        Set
            Me.nIFEsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XML element takes the property name, not the differently cased backing field name.
    ''' </summary>
    Public Property SYNOLOREs() As String
        Get
            Return Me.synoLorEsField
        End Get
        Set
            Me.synoLorEsField = value
        End Set
    End Property
End Class
