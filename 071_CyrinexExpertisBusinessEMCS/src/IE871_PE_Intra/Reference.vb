' Client proxy and message classes for the Ie871V32 SOAP operation. Ie871V32Service takes its
' endpoint from application settings and sends an IE871Type request in one of two ways. The
' synchronous call returns an IE871Type1 result and fills a CD704AType refusal through a ByRef
' argument. The asynchronous call reports completion through the Ie871V32Completed event. Url and
' UseDefaultCredentials are shadowed so that default credentials turned on for a localhost
' endpoint are dropped when the URL moves elsewhere, unless the caller set them. CD704AType
' carries a GenericRefusalMessageType that identifies the movement and lists each functional
' error.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace IE871_PE_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie871V32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/dit/adu/adi1/emcssw/Ie871V32.wsdl")>  _
    Partial Public Class Ie871V32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate. It is created on the first asynchronous call and reused after that,
        ''' so every call completes through the same handler.
        ''' </summary>
        Private Ie871V32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential setting counts as chosen, either by the caller or because the
        ''' starting URL was not local. While it is False, moving to a non-local URL turns default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter below, so the settings value passes the
            ' same credential check as any later change.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE871VX_PE_Intra_Ie871V32Service
            ' Localhost on port 1024 or higher counts as local. For example, localhost on port
            ' 8080 gives True, while localhost on the default HTTP port 80 gives False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit. The
                ' next line must follow it to clear that mark, so that a later non-local Url can
                ' still undo the setting.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the credential setting is treated as fixed, so later Url
                ' changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Reads MyBase.Url before it is replaced. Only a change from a local URL to a
                ' non-local one, with credentials never set by the caller, qualifies.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False.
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
                ' Any caller assignment, even False, pins the setting, so Url changes stop
                ' altering it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event Ie871V32Completed As Ie871V32CompletedEventHandler
        
        ''' <summary>
        ''' Bare, literal style: the IE871 element is sent as the SOAP body content with no wrapper
        ''' element, and the SOAPAction is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie871V32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad"& _ 
                "uanas/es/aeat/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")> ByVal IE871 As IE871Type,  _
                    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad"& _ 
                "uanas/es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")> ByRef CD704A As CD704AType) As <System.Xml.Serialization.XmlElementAttribute("IE871", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/interne"& _ 
                    "t/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> IE871Type1
            ' Invoke serializes the request, sends it and returns the response parts in order: the
            ' return value at index 0 and the CD704A element at index 1. A SOAP fault surfaces as
            ' an exception before either part is read.
            Dim results() As Object = Me.Invoke("Ie871V32", New Object() {IE871})
            ' The ByRef argument is filled from the same response before the function returns.
            CD704A = CType(results(1),CD704AType)
            Return CType(results(0),IE871Type1)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state, so every call made this way carries Nothing as its
        ''' identifier in the completion event.
        ''' </summary>
        Public Overloads Sub Ie871V32Async(ByVal IE871 As IE871Type)
            Me.Ie871V32Async(IE871, Nothing)
        End Sub
        
        Public Overloads Sub Ie871V32Async(ByVal IE871 As IE871Type, ByVal userState As Object)
            ' The delegate is built once, on first use, and kept in the field above.
            If (Me.Ie871V32OperationCompleted Is Nothing) Then
                Me.Ie871V32OperationCompleted = AddressOf Me.OnIe871V32OperationCompleted
            End If
            ' InvokeAsync returns at once, and completion runs through the cached delegate.
            ' userState identifies this call for CancelAsync and comes back in the event
            ' arguments.
            Me.InvokeAsync("Ie871V32", New Object() {IE871}, Me.Ie871V32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe871V32OperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field, so nothing is raised when no handler is attached.
            If (Not (Me.Ie871V32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole Results array, so both the return value and CD704A reach the
                ' event arguments, together with the error, cancellation flag and user state.
                RaiseEvent Ie871V32Completed(Me, New Ie871V32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a localhost service. The credential logic in the
        ''' constructor and the Url setter depends on the answer.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance (Is compares references), returns False before
            ' any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL, so a bad settings
            ' value makes the constructor fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host comparison ignores case, so LOCALHOST also matches. A numeric loopback
            ' address does not match.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie871V32Ent.xsd")>  _
    Partial Public Class IE871Type
        Inherits Object
        
        ''' <summary>
        ''' Request root: header, body, an optional signature and a Test attribute.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType
        
        Private signatureField As SignatureType
        
        Private testField As String
        
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        Public Property Body() As BodyType
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Signature is placed in the XML Digital Signature namespace rather than the message
        ''' namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Test is written as an attribute on the IE871 element and is omitted when Nothing.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class FunctionalErrorType
        Inherits Object
        
        ''' <summary>
        ''' The enum field is a value type with no Specified flag, so ErrorType is always written,
        ''' even if it was never set.
        ''' </summary>
        Private errorTypeField As FunctionalErrorCodes
        
        Private errorReasonField As String
        
        Private errorLocationField As String
        
        Private originalAttributeValueField As String
        
        Public Property ErrorType() As FunctionalErrorCodes
            Get
                Return Me.errorTypeField
            End Get
            Set
                Me.errorTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ErrorReason() As String
            Get
                Return Me.errorReasonField
            End Get
            Set
                Me.errorReasonField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ErrorLocation() As String
            Get
                Return Me.errorLocationField
            End Get
            Set
                Me.errorLocationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property OriginalAttributeValue() As String
            Get
                Return Me.originalAttributeValueField
            End Get
            Set
                Me.originalAttributeValueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
        "es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class AttributesType2
        Inherits Object
        
        ''' <summary>
        ''' TypeName keeps the schema type name AttributesType while the class has its own distinct
        ''' name. Its three strings identify the movement the refusal concerns.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        Private sequenceNumberField As String
        
        Private localReferenceNumberField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber() As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property LocalReferenceNumber() As String
            Get
                Return Me.localReferenceNumberField
            End Get
            Set
                Me.localReferenceNumberField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class GenericRefusalMessageType
        Inherits Object
        
        Private attributesField As AttributesType2
        
        ''' <summary>
        ''' Each entry becomes a sibling FunctionalError element with no wrapper element. Nothing
        ''' writes no entries.
        ''' </summary>
        Private functionalErrorField() As FunctionalErrorType
        
        Public Property Attributes() As AttributesType2
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("FunctionalError")>  _
        Public Property FunctionalError() As FunctionalErrorType()
            Get
                Return Me.functionalErrorField
            End Get
            Set
                Me.functionalErrorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
        "es/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class BodyType2
        Inherits Object
        
        ''' <summary>
        ''' Known in XML as BodyType through TypeName; it holds only the refusal message.
        ''' </summary>
        Private genericRefusalMessageField As GenericRefusalMessageType
        
        Public Property GenericRefusalMessage() As GenericRefusalMessageType
            Get
                Return Me.genericRefusalMessageField
            End Get
            Set
                Me.genericRefusalMessageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class CD704AType
        Inherits Object
        
        ''' <summary>
        ''' The refusal uses the same HeaderType as the IE871 request.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType2
        
        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set
                Me.headerField = value
            End Set
        End Property
        
        Public Property Body() As BodyType2
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DispatchImportOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
        "es/aeat/dit/adu/adi1/emcssw/Ie871V32Sal.xsd")>  _
    Partial Public Class DispatchImportOfficeType1
        Inherits Object
        
        ''' <summary>
        ''' Known in XML as DispatchImportOfficeType through TypeName. It holds a single token
        ''' string.
        ''' </summary>
        Private referenceNumberField As String
        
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
    
End Namespace
