' Acts as a SOAP client for one remote operation, Ie118RcV1, which sends a DetalleV4Ent carrying a
' single clave string and returns an IE118Tipo. The constructor loads the endpoint from
' application settings. The shadowed Url and UseDefaultCredentials properties share a flag:
' default credentials switched on automatically for a localhost endpoint are switched off again
' when Url moves elsewhere, unless a caller set them. Calls run synchronously through Invoke, or
' asynchronously through InvokeAsync with a callback that raises Ie118RcV1Completed.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Ie118RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/dit/adu/adi0/emcs/sw/Ie118RcV1.wsdl")>  _
Public Class Ie118RcV1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Created on the first async call and reused by every later one.
    ''' </summary>
    Private Ie118RcV1OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once a caller assigns UseDefaultCredentials, or when the endpoint was not local at
    ''' construction; while it is false, moving Url off localhost clears default credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE118Rc_CertRecep_Inter_Ie118RcV1Service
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
            ' Any assignment, even false, stops the Url setter from changing credentials
            ' afterward.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event Ie118RcV1Completed As Ie118RcV1CompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System. _
        Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function Ie118RcV1(<System.Xml.Serialization.XmlElement([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4Ent"& _ 
            ".xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("IE118", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
        "/aeat/dit/adu/adi0/emcs/sw/Ie118RcV1Sal.xsd")> IE118Tipo
        Dim results() As Object = Me.Invoke("Ie118RcV1", New Object() {DetalleV4Ent})
        ' Invoke returns the deserialized response parts, and the single result comes first.
        Return CType(results(0),IE118Tipo)
    End Function
    
    Public Overloads Sub Ie118RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
        Me.Ie118RcV1Async(DetalleV4Ent, Nothing)
    End Sub
    
    Public Overloads Sub Ie118RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
        If (Me.Ie118RcV1OperationCompleted Is Nothing) Then
            Me.Ie118RcV1OperationCompleted = AddressOf Me.OnIe118RcV1OperationCompleted
        End If
        Me.InvokeAsync("Ie118RcV1", New Object() {DetalleV4Ent}, Me.Ie118RcV1OperationCompleted, userState)
    End Sub
    
    Private Sub OnIe118RcV1OperationCompleted(ByVal arg As Object)
        ' The event's backing field is Nothing while no handler is attached, so the completion is
        ' dropped then.
        If (Not (Me.Ie118RcV1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Ie118RcV1Completed(Me, New Ie118RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A non-empty string that is not an absolute URI makes the Uri constructor throw.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4Ent."& _ 
    "xsd")>  _
Public Class DetalleV4Ent
    
    Private claveField As String
    
    ''' <summary>
    ''' XmlSerializer writes this public property as the clave element of DetalleV4Ent in the
    ''' namespace set on the class.
    ''' </summary>
    Public Property clave() As String
        Get
            Return Me.claveField
        End Get
        Set
            Me.claveField = value
        End Set
    End Property
End Class
