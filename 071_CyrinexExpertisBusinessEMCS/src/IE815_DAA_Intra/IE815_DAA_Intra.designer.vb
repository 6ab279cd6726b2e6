Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE815_DAA_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie815V32Ent.xsd")>  _
    Public Class CD815AType
        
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
        
        <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
        Public Property Signature() As SignatureType
            Get
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class FunctionalErrorType
        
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class AttributesType1
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie815V32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie815V32.wsdl")>  _
    Public Class Ie815V32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private Ie815V32OperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE815_DAA_Intra_Ie815V32Service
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
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event Ie815V32Completed As Ie815V32CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie815V32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
                "dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> ByVal CD815A As CD815AType, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
                "dit/adu/adi1/emcssw/Ie704V32Sal.xsd")> ByRef CD704A As CD704AType) As <System.Xml.Serialization.XmlElementAttribute("CD801A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
                "dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> CD801AType
            Dim results() As Object = Me.Invoke("Ie815V32", New Object() {CD815A})
            CD704A = CType(results(1),CD704AType)
            Return CType(results(0),CD801AType)
        End Function
        
        Public Overloads Sub Ie815V32Async(ByVal CD815A As CD815AType)
            Me.Ie815V32Async(CD815A, Nothing)
        End Sub
        
        Public Overloads Sub Ie815V32Async(ByVal CD815A As CD815AType, ByVal userState As Object)
            If (Me.Ie815V32OperationCompleted Is Nothing) Then
                Me.Ie815V32OperationCompleted = AddressOf Me.OnIe815V32OperationCompleted
            End If
            Me.InvokeAsync("Ie815V32", New Object() {CD815A}, Me.Ie815V32OperationCompleted, userState)
        End Sub
        
        Private Sub OnIe815V32OperationCompleted(ByVal arg As Object)
            If (Not (Me.Ie815V32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie815V32Completed(Me, New Ie815V32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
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
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
