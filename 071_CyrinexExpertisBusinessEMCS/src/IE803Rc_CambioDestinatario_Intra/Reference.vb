' Client proxy for one SOAP operation and the types it exchanges. Ie803RcV32Service posts a
' DetalleV4Ent request, whose only content is the clave string, and receives a CD803AType whose
' body reports a diverted movement through an ExciseNotificationType and a list of
' DownstreamArcType references. On construction the service reads its endpoint from application
' settings and tracks whether default credentials were chosen explicitly, so that switching away
' from a local endpoint drops them. Calls run either synchronously through Invoke or
' asynchronously through InvokeAsync; the asynchronous path ends in
' OnIe803RcV32OperationCompleted, which raises Ie803RcV32Completed with an
' Ie803RcV32CompletedEventArgs holding the result or the error.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE803Rc_CambioDestinatario_Intra
    
    ''' <summary>
    ''' Inherits its SOAP-over-HTTP plumbing from SoapHttpClientProtocol, so each call uses the
    ''' current Url and UseDefaultCredentials values at the moment it is made.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie803RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/in"& _
        "ternet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie803RcV32.wsdl")>  _
    Public Class Ie803RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback, created on the first asynchronous call and reused for later ones.
        ''' </summary>
        Private Ie803RcV32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While false, the Url setter may still switch default credentials off. It becomes true
        ''' once UseDefaultCredentials is assigned through the shadowed property, or when the
        ''' constructor finds a non-local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its setter, which is where the
            ' local-endpoint credential rule lives.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE803Rc_CambioDestinatario_Intra_Ie803RcV32Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property marks the flag true, so it is reset to false on
                ' the next line. Reversing these two steps would leave the choice looking
                ' explicit, and the Url setter would never drop the credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint leaves credentials at the base default and marks the
                ' setting as explicit, so later Url changes never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when moving from a local endpoint whose
                ' credentials were set by the constructor to a non-local one, for example from
                ' localhost:8080 to a remote host. Moving between two local endpoints keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the
                    ' explicit flag stays false.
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
                ' Any outside assignment, even of the current value, counts as explicit and stops
                ' the Url setter from changing credentials afterwards.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Ie803RcV32Completed As Ie803RcV32CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie803RcV32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/"& _
                "DetalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD803A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _
            "es/aeat/dit/adu/adi1/emcssw/Ie803RcV32Sal.xsd")> CD803AType
            ' Sends the request under the operation name. With the Bare parameter style, the
            ' DetalleV4Ent element is itself the SOAP body content. A SOAP fault surfaces as an
            ' exception from Invoke rather than as a return value.
            Dim results() As Object = Me.Invoke("Ie803RcV32", New Object() {DetalleV4Ent})
            ' The CD803A response element arrives as the first entry of the result array.
            Return CType(results(0),CD803AType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Ie803RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' Passes Nothing as userState, so the completion event cannot tell concurrent calls
            ' made through this overload apart.
            Me.Ie803RcV32Async(DetalleV4Ent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ie803RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            ' The delegate is built lazily, once, and every later asynchronous call reuses it.
            If (Me.Ie803RcV32OperationCompleted Is Nothing) Then
                Me.Ie803RcV32OperationCompleted = AddressOf Me.OnIe803RcV32OperationCompleted
            End If
            ' Returns immediately; the outcome arrives later through the callback, which builds
            ' the event arguments from the base class's completion data.
            Me.InvokeAsync("Ie803RcV32", New Object() {DetalleV4Ent}, Me.Ie803RcV32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe803RcV32OperationCompleted(ByVal arg As Object)
            ' Ie803RcV32CompletedEvent is the hidden delegate field Visual Basic creates for the
            ' event. When no handler is attached, the completed call's results and any error are
            ' silently discarded.
            If (Not (Me.Ie803RcV32CompletedEvent) Is Nothing) Then
                ' The callback argument is cast to InvokeCompletedEventArgs to reach the results,
                ' the error, the cancel flag and the userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie803RcV32Completed(Me, New Ie803RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call identified by userState. The completion event then reports
            ' Cancelled, and reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as local only when its host is localhost, compared
        ''' case-insensitively, and its port is 1024 or above. Nothing or an empty string gives
        ''' false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A URL that is not absolute or is malformed makes the Uri constructor throw, and that
            ' exception propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV"& _ 
        "4Ent.xsd")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' The single request value. If it is left Nothing, it is omitted from the request element.
        ''' </summary>
        Private claveField As String
        
        '''<remarks/>
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie803RcV32Sal.xsd")>  _
    Public Class DownstreamArcType
        
        ''' <summary>
        ''' Holds one AadReferenceCode per downstream entry, serialized as xs:token.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie803RcV32Sal.xsd")>  _
    Public Class ExciseNotificationType
        
        Private notificationTypeField As NotificationType
        
        ''' <summary>
        ''' A value type with no DataType and no Specified companion, so it is always written as a
        ''' full date and time, and an unset value goes out as Date.MinValue.
        ''' </summary>
        Private notificationDateAndTimeField As Date
        
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' Kept as a string token, so no numeric range or format is checked here.
        ''' </summary>
        Private sequenceNumberField As String
        
        '''<remarks/>
        Public Property NotificationType() As NotificationType
            Get
                Return Me.notificationTypeField
            End Get
            Set
                Me.notificationTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificationDateAndTime() As Date
            Get
                Return Me.notificationDateAndTimeField
            End Get
            Set
                Me.notificationDateAndTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber() As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _
        "t/adu/adi1/emcssw/Ie803RcV32Sal.xsd")>  _
    Public Class NotificationOfDivertedEaadType
        
        Private exciseNotificationField As ExciseNotificationType
        
        ''' <summary>
        ''' Each DownstreamArc entry becomes a repeated sibling element with no wrapper element;
        ''' Nothing means no entries are written.
        ''' </summary>
        Private downstreamArcField() As DownstreamArcType
        
        '''<remarks/>
        Public Property ExciseNotification() As ExciseNotificationType
            Get
                Return Me.exciseNotificationField
            End Get
            Set
                Me.exciseNotificationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DownstreamArc")>  _
        Public Property DownstreamArc() As DownstreamArcType()
            Get
                Return Me.downstreamArcField
            End Get
            Set
                Me.downstreamArcField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _
        "t/adu/adi1/emcssw/Ie803RcV32Sal.xsd")>  _
    Public Class BodyType
        
        ''' <summary>
        ''' Only child of the body. The diverted-movement notification is reached through Body, then
        ''' NotificationOfDivertedEaad, then ExciseNotification.
        ''' </summary>
        Private notificationOfDivertedEaadField As NotificationOfDivertedEaadType
        
        '''<remarks/>
        Public Property NotificationOfDivertedEaad() As NotificationOfDivertedEaadType
            Get
                Return Me.notificationOfDivertedEaadField
            End Get
            Set
                Me.notificationOfDivertedEaadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/di"& _ 
        "t/adu/adi1/emcssw/Ie803RcV32Sal.xsd")>  _
    Public Class CD803AType
        
        ''' <summary>
        ''' Response root. Header and Body are independent references, and either may be Nothing
        ''' after deserialization if its element was absent.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType
        
        '''<remarks/>
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As BodyType
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie803RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only this assembly constructs these arguments. Error, cancel and
        ''' state go to the base class for Result to check.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CD803AType
            Get
                ' Throws the wrapped error or a cancellation exception before any cast is
                ' attempted, so handlers should check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Only reached on success; the first result entry is converted to the response
                ' root at run time.
                Return CType(Me.results(0),CD803AType)
            End Get
        End Property
    End Class
End Namespace
