' Client proxy for an operation that sends a CD810AType and receives two response elements: a
' CD810AType1 as the return value and a CD704AType through a ByRef parameter. Its endpoint comes
' from application settings. The Url and UseDefaultCredentials properties work together so that
' default credentials turned on for a local endpoint are dropped when the Url moves to a non-local
' one, unless a caller set them explicitly. Asynchronous calls go through InvokeAsync and surface
' in the Ie810V32Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE810_DAA_Cancel_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie810V32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/in"& _
        "ternet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32.wsdl")>  _
    Public Class Ie810V32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback, created on the first asynchronous call and reused afterwards.
        ''' </summary>
        Private Ie810V32OperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE810_DAA_Cancel_Intra_Ie810V32Service
            ' A local endpoint, such as localhost on port 5000, enables default credentials. The
            ' flag is then reset because the shadowed setter marks it explicit.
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
                ' Credentials switched on by the constructor for a local endpoint are cleared when
                ' moving to a non-local one, unless a caller has set them explicitly.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag is left false.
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
                ' Any outside assignment marks the choice as explicit, so later Url changes no
                ' longer touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Ie810V32Completed As Ie810V32CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie810V32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/in"& _
                "ternet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Ent.xsd")> ByVal CD810A As CD810AType, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/in"& _
                "ternet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")> ByRef CD704A As CD704AType) As <System.Xml.Serialization.XmlElementAttribute("CD810A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/in"& _
            "ternet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie810V32Sal.xsd")> CD810AType1
            ' Only CD810A is sent. CD704A is an output only, and whatever the caller passed in is
            ' overwritten.
            Dim results() As Object = Me.Invoke("Ie810V32", New Object() {CD810A})
            ' The result array holds the return value at index 0 and the ByRef output at index 1.
            ' CD704A is assigned before returning, and becomes Nothing if the response lacked that
            ' element.
            CD704A = CType(results(1),CD704AType)
            Return CType(results(0),CD810AType1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Ie810V32Async(ByVal CD810A As CD810AType)
            Me.Ie810V32Async(CD810A, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ie810V32Async(ByVal CD810A As CD810AType, ByVal userState As Object)
            If (Me.Ie810V32OperationCompleted Is Nothing) Then
                Me.Ie810V32OperationCompleted = AddressOf Me.OnIe810V32OperationCompleted
            End If
            ' The asynchronous path takes no CD704A argument, so both responses reach a handler
            ' only through the event arguments built from the invoke results.
            Me.InvokeAsync("Ie810V32", New Object() {CD810A}, Me.Ie810V32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe810V32OperationCompleted(ByVal arg As Object)
            ' Without any handler attached, the completed call's results and any error are
            ' dropped.
            If (Not (Me.Ie810V32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie810V32Completed(Me, New Ie810V32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Local means host localhost, compared case-insensitively, with a port of 1024 or above;
        ''' Nothing or an empty string is not local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw, and that exception
            ' propagates to the caller.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
