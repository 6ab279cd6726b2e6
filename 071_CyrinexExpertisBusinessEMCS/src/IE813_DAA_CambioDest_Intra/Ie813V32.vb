' Provides a SOAP client for the Ie813V32 operation, together with the classes that XmlSerializer
' maps to the request and response XML. Ie813V32Service reads its endpoint from application
' settings when it is constructed. It sends a CD813AType either synchronously through Ie813V32 or
' asynchronously through Ie813V32Async, and the async path ends by raising Ie813V32Completed. A
' synchronous call hands back two objects: a CD813AType1 as the return value and a CD704AType
' through a ByRef argument; CD704AType carries a refusal with its functional errors. The
' constructor and both shadowed setters share one credentials flag, so the order in which Url and
' UseDefaultCredentials are assigned decides whether default credentials stay on. The remaining
' classes are plain property bags whose attributes fix element names, namespaces, attributes
' versus elements, and which optional values get written.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE813_DAA_CambioDest_Intra
    
    ''' <summary>
    ''' SOAP client proxy. Invoke and InvokeAsync come from SoapHttpClientProtocol, which serializes
    ''' the arguments according to the method's attributes. The binding attribute ties the class to
    ''' the Ie813V32SoapBinding binding in the namespace it names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie813V32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32.wsdl")>  _
    Public Class Ie813V32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate handed to InvokeAsync. It is created on the first async call and
        ''' then reused by every later one, so no new delegate is allocated per call.
        ''' </summary>
        Private Ie813V32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True when the caller sets UseDefaultCredentials, or when the constructor finds a
        ''' non-local endpoint. While it stays False, the Url setter may switch off default
        ''' credentials that the constructor turned on by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. A local endpoint gets default credentials
        ''' automatically but leaves the flag False, which marks that choice as automatic and
        ''' undoable. Any other endpoint sets the flag True at once, so later Url changes never
        ''' touch the credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment runs through this class's shadowed Url setter. That setter's
            ' credential check sees the flag still at its default of False.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE813_CambioDest_Intra_Ie813V32Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every change of endpoint passes through the credential
        ''' check below before it is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly. Going through Me.UseDefaultCredentials would set the
                    ' flag True, and later changes of endpoint would then no longer be reset.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check reads the previous
                ' endpoint from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit assignment, True or False, is recorded.
        ''' From then on the Url setter leaves the caller's choice alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is set, the reset in the Url setter can no longer apply for the rest
                ' of this instance's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnIe813V32OperationCompleted when an Ie813V32Async call finishes. The event
        ''' arguments carry the results, any error, the cancelled state and the caller's userState.
        ''' </summary>
        Public Event Ie813V32Completed As Ie813V32CompletedEventHandler
        
        ''' <summary>
        ''' The SOAPAction is empty and the use is Literal. With the Bare style each parameter and
        ''' the return value is written as its own top-level body element, with no operation
        ''' wrapper. The request element is CD813A in the Ent schema namespace. The returned element
        ''' is also named CD813A but lives in the Sal namespace, and CD704A uses a third namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie813V32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
            "at/dit/adu/adi1/emcssw/Ie813V32Ent.xsd")> ByVal CD813A As CD813AType, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
            "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")> ByRef CD704A As CD704AType) As <System.Xml.Serialization.XmlElementAttribute("CD813A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
            "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")> CD813AType1
            ' Invoke serializes the request, posts it and deserializes the reply. The results
            ' array holds the return value at index 0 and the ByRef values after it, so index 1 is
            ' CD704A. Only CD813A goes into the request, so whatever CD704A held on entry is never
            ' sent.
            Dim results() As Object = Me.Invoke("Ie813V32", New Object() {CD813A})
            ' Overwrites the caller's variable. CType of Nothing yields Nothing, so CD704A becomes
            ' Nothing whenever results(1) is.
            CD704A = CType(results(1),CD704AType)
            ' The return value is read from index 0, the slot Invoke reserves for the operation's
            ' own result.
            Return CType(results(0),CD813AType1)
        End Function
        
        ''' <summary>
        ''' Convenience overload. The completion event then reports a UserState of Nothing, so
        ''' concurrent calls made through it cannot be told apart in the handler.
        ''' </summary>
        Public Overloads Sub Ie813V32Async(ByVal CD813A As CD813AType)
            Me.Ie813V32Async(CD813A, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting; the outcome arrives only through the Ie813V32Completed event.
        ''' userState travels with the call and is what CancelAsync matches on.
        ''' </summary>
        Public Overloads Sub Ie813V32Async(ByVal CD813A As CD813AType, ByVal userState As Object)
            ' Lazy creation keeps a single delegate for all async calls made on this instance.
            If (Me.Ie813V32OperationCompleted Is Nothing) Then
                Me.Ie813V32OperationCompleted = AddressOf Me.OnIe813V32OperationCompleted
            End If
            ' Like the synchronous call, only CD813A is sent. The CD704A output reaches the
            ' handler through the results array in the event arguments.
            Me.InvokeAsync("Ie813V32", New Object() {CD813A}, Me.Ie813V32OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback passed to InvokeAsync. Its argument is the InvokeCompletedEventArgs
        ''' for the finished call. When no handler is attached, the result, including any error, is
        ''' dropped without notice.
        ''' </summary>
        Private Sub OnIe813V32OperationCompleted(ByVal arg As Object)
            ' Ie813V32CompletedEvent is the backing delegate that Visual Basic creates for the
            ' event. It is Nothing while no handler is subscribed.
            If (Not (Me.Ie813V32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results array, the error, the cancelled state and the user state into
                ' the typed event arguments, and passes this client as the sender.
                RaiseEvent Ie813V32Completed(Me, New Ie813V32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. Only a pending call started with an equal userState is
        ''' cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing and the empty string return before any parsing, so the constructor and
                ' the Url setter can call this with an unset URL.
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL with no explicit port reports its scheme's default, 80 or 443. Both are below
            ' 1024, so such URLs never count as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request message passed to Ie813V32. Header, Body and the optional Signature are written as
    ''' child elements in property order, and Test becomes an attribute of the CD813A element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Ent.xsd")>  _
    Public Class CD813AType
        
        ''' <summary>
        ''' Written as the Header child element; a value of Nothing leaves it out of the request.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType
        
        ''' <summary>
        ''' Nothing omits the Signature element entirely.
        ''' </summary>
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
        ''' Places the Signature element in the W3C XML digital signature namespace rather than in
        ''' the message's own schema namespace.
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
        ''' Serialized as an attribute on the message element instead of a child element.
        ''' XmlSerializer leaves the attribute out while the value is Nothing.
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
    
    ''' <summary>
    ''' One error entry inside a refusal. It holds a coded type, a reason, the location of the fault
    ''' and the value that was rejected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class FunctionalErrorType
        
        ''' <summary>
        ''' An enum is a value type with no Specified companion, so ErrorType is always written,
        ''' even when it was never set, in which case its value is the enum's zero member.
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
        
        ''' <summary>
        ''' Mapped to the schema type token. The string itself is stored exactly as it was assigned
        ''' or read.
        ''' </summary>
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
    
    ''' <summary>
    ''' XmlType maps this class to the schema type AttributesType in the Ie704V32Sal namespace, so
    ''' the suffix on the class name never appears in the XML. The class identifies the message a
    ''' refusal refers to by reference code, sequence number and local reference number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class AttributesType1
        
        Private aadReferenceCodeField As String
        
        Private sequenceNumberField As String
        
        Private localReferenceNumberField As String
        
        ''' <summary>
        ''' All three identifiers are strings typed token, so leading zeros or letters in a
        ''' reference survive a round trip unchanged.
        ''' </summary>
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
    
    ''' <summary>
    ''' Refusal body returned in CD704A. Attributes points at the refused message, and
    ''' FunctionalError lists the individual errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class GenericRefusalMessageType
        
        Private attributesField As AttributesType1
        
        ''' <summary>
        ''' Array field. XmlSerializer builds the array from the repeated elements it reads.
        ''' </summary>
        Private functionalErrorField() As FunctionalErrorType
        
        Public Property Attributes() As AttributesType1
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With XmlElement on an array, each entry is written as a sibling FunctionalError element
        ''' with no wrapping element around them. An array of Nothing writes no elements at all.
        ''' </summary>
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
    
    ''' <summary>
    ''' Mapped to the schema type BodyType in the Ie704V32Sal namespace, so the class name can
    ''' differ from the BodyType used by the request. Its only content is the refusal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class BodyType2
        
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
    
    ''' <summary>
    ''' Second output of Ie813V32, filled through the ByRef argument. It pairs a HeaderType, the
    ''' same type the request uses, with BodyType2 and the refusal it contains.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Public Class CD704AType
        
        Private headerField As HeaderType
        
        ''' <summary>
        ''' Typed BodyType2, not BodyType, so the body is read with the Ie704V32Sal mapping and
        ''' exposes GenericRefusalMessage.
        ''' </summary>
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
    
    ''' <summary>
    ''' Delivery-place customs office in the Sal schema, identified only by its reference number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeliveryPlaceCustomsOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class DeliveryPlaceCustomsOfficeType1
        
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
    
    ''' <summary>
    ''' Delivery-place trader in the Sal schema. The identifier and the address lines are child
    ''' elements, while language is an attribute on the same element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeliveryPlaceTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class DeliveryPlaceTraderType1
        
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set
                Me.traderidField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute with no name uses the property name, so the lowercase spelling becomes the
        ''' attribute name "language" in the XML. Renaming the property would change the wire
        ''' format.
        ''' </summary>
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
    
    ''' <summary>
    ''' New consignee in the Sal schema. It has the same address fields as the delivery-place
    ''' trader, plus EoriNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NewConsigneeTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class NewConsigneeTraderType1
        
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private eoriNumberField As String
        
        Private languageField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set
                Me.traderidField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written between City and the language attribute's owner element content in property
        ''' order, so it comes last among the child elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EoriNumber() As String
            Get
                Return Me.eoriNumberField
            End Get
            Set
                Me.eoriNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as the other language attributes: the property name is the attribute name, and
        ''' Nothing omits the attribute.
        ''' </summary>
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
    
    ''' <summary>
    ''' Changed destination in the Sal schema. A destination type code comes with up to three
    ''' optional parties: a new consignee, a delivery-place trader and a delivery-place customs
    ''' office.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ChangedDestinationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class ChangedDestinationType1
        
        ''' <summary>
        ''' An enum without a Specified companion, so it is always written, even when only the
        ''' optional parties were set.
        ''' </summary>
        Private destinationTypeCodeField As ChangeOfDestinationTypeCode
        
        ''' <summary>
        ''' Each reference-typed party that is Nothing is left out of the XML, so only the parties
        ''' that apply need to be filled.
        ''' </summary>
        Private newConsigneeTraderField As NewConsigneeTraderType1
        
        Private deliveryPlaceTraderField As DeliveryPlaceTraderType1
        
        Private deliveryPlaceCustomsOfficeField As DeliveryPlaceCustomsOfficeType1
        
        Public Property DestinationTypeCode() As ChangeOfDestinationTypeCode
            Get
                Return Me.destinationTypeCodeField
            End Get
            Set
                Me.destinationTypeCodeField = value
            End Set
        End Property
        
        Public Property NewConsigneeTrader() As NewConsigneeTraderType1
            Get
                Return Me.newConsigneeTraderField
            End Get
            Set
                Me.newConsigneeTraderField = value
            End Set
        End Property
        
        Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType1
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set
                Me.deliveryPlaceTraderField = value
            End Set
        End Property
        
        Public Property DeliveryPlaceCustomsOffice() As DeliveryPlaceCustomsOfficeType1
            Get
                Return Me.deliveryPlaceCustomsOfficeField
            End Get
            Set
                Me.deliveryPlaceCustomsOfficeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Update of an existing record in the Sal schema. ChangedTransportArrangement and InvoiceDate
    ''' are value types, so each has a Specified flag that decides whether its element is written at
    ''' all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="UpdateEaadType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class UpdateEaadType1
        
        Private aadReferenceCodeField As String
        
        Private journeyTimeField As String
        
        Private changedTransportArrangementField As TransportArrangement
        
        ''' <summary>
        ''' Paired flag for changedTransportArrangementField. The enum value alone cannot express
        ''' that the element is absent.
        ''' </summary>
        Private changedTransportArrangementFieldSpecified As Boolean
        
        Private sequenceNumberField As String
        
        Private invoiceDateField As Date
        
        Private invoiceDateFieldSpecified As Boolean
        
        Private invoiceNumberField As String
        
        Private transportModeCodeField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType1
        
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
        Public Property JourneyTime() As String
            Get
                Return Me.journeyTimeField
            End Get
            Set
                Me.journeyTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when ChangedTransportArrangementSpecified is True. Setting this property
        ''' alone does not put the element into the XML.
        ''' </summary>
        Public Property ChangedTransportArrangement() As TransportArrangement
            Get
                Return Me.changedTransportArrangementField
            End Get
            Set
                Me.changedTransportArrangementField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it to decide whether to
        ''' write ChangedTransportArrangement, and sets it to True when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChangedTransportArrangementSpecified() As Boolean
            Get
                Return Me.changedTransportArrangementFieldSpecified
            End Get
            Set
                Me.changedTransportArrangementFieldSpecified = value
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
        
        ''' <summary>
        ''' DataType date writes only the calendar date, so any time of day in the value is dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property InvoiceDate() As Date
            Get
                Return Me.invoiceDateField
            End Get
            Set
                Me.invoiceDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True together with InvoiceDate. Otherwise no InvoiceDate element is sent,
        ''' even though the property holds a value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InvoiceDateSpecified() As Boolean
            Get
                Return Me.invoiceDateFieldSpecified
            End Get
            Set
                Me.invoiceDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain token string rather than an enum, so any code is accepted locally.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TransportModeCode() As String
            Get
                Return Me.transportModeCodeField
            End Get
            Set
                Me.transportModeCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference type, so no Specified flag is needed: Nothing simply omits the element.
        ''' </summary>
        Public Property ComplementaryInformation() As LSDComplementaryInformationType1
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Free text with a language tag. XmlText makes Value the element's text content, and language
    ''' is an attribute on the same element, giving the shape &lt;Element
    ''' language="..."&gt;Value&lt;/Element&gt;.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDComplementaryInformationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class LSDComplementaryInformationType1
        
        Private languageField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText lets Value sit beside attributes but not beside child elements, so this class
        ''' can only ever have attributes plus text.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as LSDComplementaryInformationType1: a language attribute plus text content, used
    ''' here for seal information.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDSealInformationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class LSDSealInformationType1
        
        Private languageField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transport details in the Sal schema. Three token strings are followed by two language-tagged
    ''' text elements; either of those two is left out when it is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="TransportDetailsType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class TransportDetailsType1
        
        Private transportUnitCodeField As String
        
        Private identityOfTransportUnitsField As String
        
        Private commercialSealIdentificationField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType1
        
        Private sealInformationField As LSDSealInformationType1
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TransportUnitCode() As String
            Get
                Return Me.transportUnitCodeField
            End Get
            Set
                Me.transportUnitCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentityOfTransportUnits() As String
            Get
                Return Me.identityOfTransportUnitsField
            End Get
            Set
                Me.identityOfTransportUnitsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CommercialSealIdentification() As String
            Get
                Return Me.commercialSealIdentificationField
            End Get
            Set
                Me.commercialSealIdentificationField = value
            End Set
        End Property
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType1
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
            End Set
        End Property
        
        Public Property SealInformation() As LSDSealInformationType1
            Get
                Return Me.sealInformationField
            End Get
            Set
                Me.sealInformationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' New transporter in the Sal schema. Its layout matches the other trader classes, except that
    ''' the identifier is VatNumber rather than Traderid, and it has no EoriNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="NewTransporterTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie813V32Sal.xsd")>  _
    Public Class NewTransporterTraderType1
        
        Private vatNumberField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set
                Me.traderNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set
                Me.streetNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set
                Me.streetNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the other trader classes, this is written as the "language" attribute, and a value
        ''' of Nothing omits it.
        ''' </summary>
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
