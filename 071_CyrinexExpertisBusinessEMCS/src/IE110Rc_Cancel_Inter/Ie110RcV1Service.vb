' Calls the Ie110RcV1 SOAP operation, sending a DetalleV4Ent and reading back an IE110Tipo. It can
' do this synchronously through Invoke, or asynchronously through InvokeAsync, with the outcome
' raised as the Ie110RcV1Completed event. The endpoint comes from application settings at
' construction. Url and UseDefaultCredentials are shadowed so they share the
' useDefaultCredentialsSetExplicitly flag: default credentials switched on automatically for a
' local endpoint are switched off again when the client moves to another host, unless the caller
' set them directly.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE110Rc_Cancel_Inter
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     WebServiceBinding(Name:="Ie110RcV1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adu" & _
        "anas/es/aeat/dit/adu/adi0/emcs/sw/Ie110RcV1.wsdl")>  _
    Partial Public Class Ie110RcV1Service
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first async call and reused after that, so every later InvokeAsync
        ''' reports to the same completion handler.
        ''' </summary>
        Private Ie110RcV1OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has chosen the credential setting, or when the starting endpoint
        ''' was not local; while True, the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE110Rc_Cancel_Inter_Ie110RcV1Service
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
                ' Example: built against localhost on port 8080, credentials are on and the flag
                ' is False; setting Url to a remote host turns them off before the new address is
                ' stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true) AndAlso (Me.useDefaultCredentialsSetExplicitly = false)) AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event Ie110RcV1Completed As Ie110RcV1CompletedEventHandler

        <SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie110RcV1(<XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Detall"& _ 
            "eV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <XmlElementAttribute("IE110", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/a"& _ 
            "du/adi0/emcs/sw/Ie110RcV1Sal.xsd")> Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter.IE110Tipo
            ' With bare parameter style the DetalleV4Ent element is the whole SOAP body, and the
            ' IE110 response element is read from the first entry of results.
            Dim results() As Object = Me.Invoke("Ie110RcV1", New Object(0) {DetalleV4Ent})
            Return CType(results(0),Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter.IE110Tipo)
        End Function

        Public Overloads Sub Ie110RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent)
            Me.Ie110RcV1Async(DetalleV4Ent, Nothing)
        End Sub

        Public Overloads Sub Ie110RcV1Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie110RcV1OperationCompleted Is Nothing) Then
                Me.Ie110RcV1OperationCompleted = AddressOf Me.OnIe110RcV1OperationCompleted
            End If
            ' userState tags the pending call, so CancelAsync can target it and the completed
            ' event can hand it back.
            Me.InvokeAsync("Ie110RcV1", New Object(0) {DetalleV4Ent}, Me.Ie110RcV1OperationCompleted, userState)
        End Sub

        Private Sub OnIe110RcV1OperationCompleted(ByVal arg As Object)
            ' Builds no event arguments when no handler is attached; errors and cancellation are
            ' passed on in the arguments rather than thrown here.
            If (Not (Me.Ie110RcV1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie110RcV1Completed(Me, New Ie110RcV1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null address counts as remote, so the constructor leaves default credentials at
            ' their base-class value.
            If ((url Is Nothing) OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only a localhost host on port 1024 or above counts as local; localhost on port 80
            ' does not.
            If ((wsUri.Port >= 1024) AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
End Namespace
