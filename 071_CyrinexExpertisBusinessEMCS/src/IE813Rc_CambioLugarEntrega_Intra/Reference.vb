' Calls a SOAP web service operation that takes a request element carrying one key string and
' returns a CD813A response element, either by blocking or through an event-based asynchronous
' pattern. Ie813RcV32Service reads its endpoint address from application settings when it is
' constructed. It also tracks whether UseDefaultCredentials was chosen by the caller, so that
' moving the endpoint away from a localhost address can drop credentials that were only switched
' on automatically. The remaining classes are XML-serializable data holders. Their property
' attributes decide element names, namespaces and whether a value is written as an element or an
' attribute.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace IE813Rc_CambioLugarEntrega_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie813RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _ 
        "t/dit/adu/adi1/emcssw/Ie813RcV32.wsdl"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Ie813RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync; it is created on the first asynchronous call
        ''' and reused after that, so every asynchronous call on one instance shares this delegate.
        ''' </summary>
        Private Ie813RcV32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller sets UseDefaultCredentials, or when the constructor sees a
        ''' non-local URL; false only while default credentials were turned on automatically for a
        ''' localhost endpoint. The Url setter reads it to decide whether it may undo that automatic
        ''' choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url property below, so its credential
            ' check runs here too.
            Me.Url = Global.Cyrinex.Expertis.Business.EMCS.My.MySettings.Default.Expertis_Business_EMCS_IE813Rc_CambioLugarEntrega_Intra_Ie813RcV32Service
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
                ' Only an automatic choice is reverted: the current URL must be local, the caller
                ' must not have set UseDefaultCredentials, and the new URL must be non-local.
                ' Moving from localhost:8080 to a remote host turns default credentials off;
                ' moving between two local URLs keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that useDefaultCredentialsSetExplicitly
                    ' stays false.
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
                ' Any assignment, even of the current value, marks the choice as the caller's, so
                ' later Url changes no longer reset it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event Ie813RcV32Completed As Ie813RcV32CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie813RcV32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/Det"& _ 
            "alleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD813A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _ 
            "/es/aeat/dit/adu/adi1/emcssw/Ie813RcV32Sal.xsd")> CD813AType
            ' Invoke serializes the argument as the bare literal SOAP body and blocks until the
            ' reply arrives; the first result element holds the deserialized response.
            Dim results() As Object = Me.Invoke("Ie813RcV32", New Object() {DetalleV4Ent})
            Return CType(results(0),CD813AType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Ie813RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' With a Nothing user state this call cannot be told apart from other pending calls
            ' that also passed Nothing, either when cancelling or in the completion event.
            Me.Ie813RcV32Async(DetalleV4Ent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ie813RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie813RcV32OperationCompleted Is Nothing) Then
                Me.Ie813RcV32OperationCompleted = AddressOf Me.OnIe813RcV32OperationCompleted
            End If
            ' Returns at once; the outcome, including any error or cancellation, arrives only
            ' through the Ie813RcV32Completed event, which carries userState back.
            Me.InvokeAsync("Ie813RcV32", New Object() {DetalleV4Ent}, Me.Ie813RcV32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe813RcV32OperationCompleted(ByVal arg As Object)
            ' Ie813RcV32CompletedEvent is the event's backing delegate; when no handler is
            ' attached, the result is dropped.
            If (Not (Me.Ie813RcV32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results, error, cancellation flag and user state from the generic
                ' arguments into the operation-specific event arguments.
                RaiseEvent Ie813RcV32Completed(Me, New Ie813RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState must be the same object that was passed to Ie813RcV32Async for that
            ' pending call to be found.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A null or empty URL means no endpoint and is treated as non-local.
                Return false
            End If
            ' A string that is not an absolute URI makes this constructor throw, so a Url
            ' assignment with such a value fails here.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4Ent.xsd"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DetalleV4Ent
        
        ''' <summary>
        ''' The single key value that makes up the whole request body.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/a"& _ 
        "du/adi1/emcssw/Ie813RcV32Sal.xsd"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeliveryPlaceCustomsOfficeType
        
        ''' <summary>
        ''' Written as a child element declared with the schema type token; a null value leaves the
        ''' element out.
        ''' </summary>
        Private referenceNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                Me.referenceNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/a"& _ 
        "du/adi1/emcssw/Ie813RcV32Sal.xsd"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeliveryPlaceTraderType
        
        ''' <summary>
        ''' Each of these strings except the language value is written as a child element declared
        ''' with the schema type token; a null property is omitted from the output.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' Unlike the other fields, this value is written as an XML attribute on the element rather
        ''' than as a child element, and a null value leaves the attribute out.
        ''' </summary>
        Private languageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set
                Me.traderidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
    End Class
    
End Namespace
