' Calls one SOAP operation, Ie818V32, and defines the XML-serializable classes it sends and
' receives: a CD818AType request goes out, and a CD818AType1 reply comes back together with a
' CD704AType whose body can carry a refusal with functional errors. Ie818V32Service gets its
' endpoint from application settings. Its shadowed Url and UseDefaultCredentials properties share
' a flag that tracks whether the credential choice was made explicitly, so that moving from a
' localhost endpoint to a remote one drops default credentials. The asynchronous path runs
' Ie818V32Async, then InvokeAsync, then OnIe818V32OperationCompleted, then the Ie818V32Completed
' event. The data classes only hold values; the paired Specified flags decide whether optional
' numeric elements are written at all.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE818_CertRecep_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie818V32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
        "es/aeat/dit/adu/adi1/emcssw/Ie818V32.wsdl")>  _
    Partial Public Class Ie818V32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for asynchronous calls. It is created on the first Ie818V32Async
        ''' call and reused by every later call, so each completion goes through the same
        ''' OnIe818V32OperationCompleted method.
        ''' </summary>
        Private Ie818V32OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared by the constructor and both shadowed properties. It is False only while the
        ''' constructor itself has turned default credentials on for a local endpoint. Once it is
        ''' True, changing Url never touches UseDefaultCredentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter below, so that setter's
            ' credential check runs on the very first address too. The check compares against
            ' whatever address the base class holds at this point.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE818_CertRecep_Intra_Ie818V32Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the credential setting is treated as fixed. A later Url
                ' change will not reset it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared with Shadows, not Overrides, so the extra logic runs only when the object is
        ''' accessed through an Ie818V32Service reference. Setting Url through a
        ''' SoapHttpClientProtocol-typed variable skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to the base property directly instead of the shadowed one, so the
                    ' explicit flag stays False and the automatic rule keeps working for later
                    ' changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to inspect
                ' the old base URL, not the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url. Any assignment, even one that repeats the current
        ''' value, counts as an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter leaves credentials alone, whatever addresses
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from OnIe818V32OperationCompleted, and only when at least one handler is
        ''' attached when the call completes.
        ''' </summary>
        Public Event Ie818V32Completed As Ie818V32CompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with bare parameters: the CD818A argument is serialized directly as the
        ''' SOAP body element, not wrapped in an operation element. The empty first argument gives
        ''' an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie818V32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
                "s/aeat/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")> ByVal CD818A As CD818AType, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
                "s/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")> ByRef CD704A As CD704AType) As <System.Xml.Serialization.XmlElementAttribute("CD818A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
            "t/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")> CD818AType1
            ' Only CD818A is sent; the incoming value of the ByRef CD704A is never serialized.
            ' Invoke returns the return value at index 0, followed by out values, so index 1 holds
            ' the CD704A element. A SOAP fault comes back as an exception from Invoke, not as a
            ' result.
            Dim results() As Object = Me.Invoke("Ie818V32", New Object() {CD818A})
            ' The caller's CD704A variable is overwritten. If the response has no such element, it
            ' becomes Nothing, because CType on Nothing for a class type yields Nothing.
            CD704A = CType(results(1),CD704AType)
            ' The reply uses the CD818AType1 class from the response schema, not the request's
            ' CD818AType, even though both serialize under the element name CD818A.
            Return CType(results(0),CD818AType1)
        End Function
        
        ''' <summary>
        ''' Same as the two-argument overload with no user state, which means such a call cannot
        ''' later be singled out by CancelAsync.
        ''' </summary>
        Public Overloads Sub Ie818V32Async(ByVal CD818A As CD818AType)
            Me.Ie818V32Async(CD818A, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the completion event's arguments, and it is also the key
        ''' that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub Ie818V32Async(ByVal CD818A As CD818AType, ByVal userState As Object)
            ' The delegate is created lazily, so the first asynchronous call also sets up the
            ' callback that later calls reuse.
            If (Me.Ie818V32OperationCompleted Is Nothing) Then
                Me.Ie818V32OperationCompleted = AddressOf Me.OnIe818V32OperationCompleted
            End If
            ' The call returns at once. The completion is delivered through the
            ' SendOrPostCallback, which the event-based asynchronous pattern posts to the
            ' synchronization context captured when the call started. The ByRef CD704A output is
            ' not surfaced here, only the results array.
            Me.InvokeAsync("Ie818V32", New Object() {CD818A}, Me.Ie818V32OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as a plain Object and converts it
        ''' into the typed event arguments for subscribers.
        ''' </summary>
        Private Sub OnIe818V32OperationCompleted(ByVal arg As Object)
            ' Ie818V32CompletedEvent is the backing delegate field Visual Basic creates for the
            ' event. When no handler is attached, the result, any error and the cancelled flag are
            ' all discarded silently.
            If (Not (Me.Ie818V32CompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always passing InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes on the raw results array, the error, the cancelled flag and the caller's
                ' userState unchanged. Unpacking them is left to Ie818V32CompletedEventArgs.
                RaiseEvent Ie818V32Completed(Me, New Ie818V32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base. Cancellation finds the pending call only if the caller passes the
        ''' same userState object it gave to Ie818V32Async.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local endpoint for the credential rules in the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty address is never local. Because of this, the Url setter's first
            ' condition fails whenever the base has no address yet.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The string must be an absolute URI. A relative or malformed address makes the Uri
            ' constructor throw, and that exception escapes from the Url setter or the
            ' constructor.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/dit/adu/adi1/emcssw/Ie818V32Ent.xsd")>  _
    Partial Public Class CD818AType
        
        ''' <summary>
        ''' Request envelope content. The header, body and signature are kept as separate child
        ''' objects, and each is serialized as its own child element of CD818A.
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
        ''' Only this element is placed in the XML digital signature namespace; Header and Body stay
        ''' in the request schema namespace declared on the class.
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
        ''' Written as an attribute on the CD818A element itself, not as a child element. When it is
        ''' Nothing, the serializer leaves the attribute out.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class FunctionalErrorType
        
        ''' <summary>
        ''' An enumeration value without a companion Specified flag, so the element is always
        ''' written. If it is never set, it holds the enumeration's default value.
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
        ''' Marked with the schema type token, like the other string fields of this class. A Nothing
        ''' value omits the element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class AttributesType1
        
        ''' <summary>
        ''' The .NET name carries a 1 while the XML type name stays AttributesType, so code must use
        ''' AttributesType1 even though the wire format says AttributesType. It identifies the
        ''' refused message by its reference code, sequence number and local reference number.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class GenericRefusalMessageType
        
        ''' <summary>
        ''' Refusal content inside a CD704A body: one set of identifying attributes plus any number
        ''' of functional errors.
        ''' </summary>
        Private attributesField As AttributesType1
        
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
        ''' Each array item is written as its own FunctionalError element with no wrapping element.
        ''' A Nothing array produces no elements, and on reading, an absent list leaves the property
        ''' Nothing rather than an empty array.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class BodyType2
        
        ''' <summary>
        ''' Body of the CD704A message, serialized under the XML type name BodyType. Its only
        ''' content is the generic refusal, and that is Nothing when the response has no such
        ''' element.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/dit/adu/adi1/emcssw/Ie704V32Sal.xsd")>  _
    Partial Public Class CD704AType
        
        ''' <summary>
        ''' Returned through the ByRef parameter of Ie818V32. It uses the same HeaderType class as
        ''' the request, so header handling can be shared between the two messages.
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="UnsatisfactoryReasonType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class UnsatisfactoryReasonType1
        
        ''' <summary>
        ''' One reason for an unsatisfactory receipt: a code as a token string, plus optional free
        ''' text carried as a language-tagged value.
        ''' </summary>
        Private unsatisfactoryReasonCodeField As String
        
        ''' <summary>
        ''' Optional. It stays Nothing when the element is absent, so readers must check it before
        ''' using its language or Value.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType1
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property UnsatisfactoryReasonCode() As String
            Get
                Return Me.unsatisfactoryReasonCodeField
            End Get
            Set
                Me.unsatisfactoryReasonCodeField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDComplementaryInformationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class LSDComplementaryInformationType1
        
        Private languageField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Serialized as an attribute on the element, while Value becomes the element's text
        ''' content. Both are needed to rebuild the element exactly.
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
        
        ''' <summary>
        ''' XmlText means the string becomes the element's inner text rather than a child element. A
        ''' Nothing value produces an element with no text.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BiocarburantesTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class BiocarburantesTipo1
        
        Private codigoBiocarburanteField As String
        
        ''' <summary>
        ''' A Decimal without a Specified flag, so it is always written. An entry whose percentage
        ''' was never set goes out with zero.
        ''' </summary>
        Private porcentajeBiocarburanteField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CodigoBiocarburante() As String
            Get
                Return Me.codigoBiocarburanteField
            End Get
            Set
                Me.codigoBiocarburanteField = value
            End Set
        End Property
        
        Public Property PorcentajeBiocarburante() As Decimal
            Get
                Return Me.porcentajeBiocarburanteField
            End Get
            Set
                Me.porcentajeBiocarburanteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyReportOfReceiptType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class BodyReportOfReceiptType1
        
        Private bodyRecordUniqueReferenceField As String
        
        ''' <summary>
        ''' Each optional value-type element in this class is paired with a Boolean Specified field.
        ''' The serializer writes the element only when the flag is True, and sets the flag to True
        ''' when it reads the element. For example, RefusedQuantity = 5 with
        ''' RefusedQuantitySpecified = False sends no RefusedQuantity element at all.
        ''' </summary>
        Private indicatorOfShortageOrExcessField As IndicatorOfShortageOrExcess
        
        Private indicatorOfShortageOrExcessFieldSpecified As Boolean
        
        ''' <summary>
        ''' Meaningful only together with observedShortageOrExcessFieldSpecified. A received zero
        ''' with the flag False means the element was absent, not that the observed quantity was
        ''' zero.
        ''' </summary>
        Private observedShortageOrExcessField As Decimal
        
        Private observedShortageOrExcessFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string element with no Specified pair: Nothing omits it, and any other value is
        ''' written.
        ''' </summary>
        Private exciseProductCodeField As String
        
        Private refusedQuantityField As Decimal
        
        Private refusedQuantityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Three product and quantity pairs follow, each quantity with its own Specified flag, so
        ''' each slot can be filled or omitted independently.
        ''' </summary>
        Private epigrafeProductoField As String
        
        Private cantidadField As Decimal
        
        Private cantidadFieldSpecified As Boolean
        
        Private epigrafe2Field As String
        
        Private cantidad2Field As Decimal
        
        Private cantidad2FieldSpecified As Boolean
        
        Private epigrafe3Field As String
        
        Private cantidad3Field As Decimal
        
        Private cantidad3FieldSpecified As Boolean
        
        ''' <summary>
        ''' Both arrays are written as repeated elements without wrappers, after all the single
        ''' elements, following declaration order.
        ''' </summary>
        Private biocarburantesField() As BiocarburantesTipo1
        
        Private unsatisfactoryReasonField() As UnsatisfactoryReasonType1
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property BodyRecordUniqueReference() As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set
                Me.bodyRecordUniqueReferenceField = value
            End Set
        End Property
        
        Public Property IndicatorOfShortageOrExcess() As IndicatorOfShortageOrExcess
            Get
                Return Me.indicatorOfShortageOrExcessField
            End Get
            Set
                Me.indicatorOfShortageOrExcessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer reads it only to decide
        ''' whether IndicatorOfShortageOrExcess is written, and sets it when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndicatorOfShortageOrExcessSpecified() As Boolean
            Get
                Return Me.indicatorOfShortageOrExcessFieldSpecified
            End Get
            Set
                Me.indicatorOfShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this alone has no effect on the output. ObservedShortageOrExcessSpecified must
        ''' also be True.
        ''' </summary>
        Public Property ObservedShortageOrExcess() As Decimal
            Get
                Return Me.observedShortageOrExcessField
            End Get
            Set
                Me.observedShortageOrExcessField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ObservedShortageOrExcessSpecified() As Boolean
            Get
                Return Me.observedShortageOrExcessFieldSpecified
            End Get
            Set
                Me.observedShortageOrExcessFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ExciseProductCode() As String
            Get
                Return Me.exciseProductCodeField
            End Get
            Set
                Me.exciseProductCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other optional quantities, RefusedQuantitySpecified must be True for this
        ''' value to be sent.
        ''' </summary>
        Public Property RefusedQuantity() As Decimal
            Get
                Return Me.refusedQuantityField
            End Get
            Set
                Me.refusedQuantityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RefusedQuantitySpecified() As Boolean
            Get
                Return Me.refusedQuantityFieldSpecified
            End Get
            Set
                Me.refusedQuantityFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EpigrafeProducto() As String
            Get
                Return Me.epigrafeProductoField
            End Get
            Set
                Me.epigrafeProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when CantidadSpecified is True. Otherwise the element is left out, whatever
        ''' the value.
        ''' </summary>
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Epigrafe2() As String
            Get
                Return Me.epigrafe2Field
            End Get
            Set
                Me.epigrafe2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with Cantidad2Specified in the same way as Cantidad.
        ''' </summary>
        Public Property Cantidad2() As Decimal
            Get
                Return Me.cantidad2Field
            End Get
            Set
                Me.cantidad2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Cantidad2Specified() As Boolean
            Get
                Return Me.cantidad2FieldSpecified
            End Get
            Set
                Me.cantidad2FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Epigrafe3() As String
            Get
                Return Me.epigrafe3Field
            End Get
            Set
                Me.epigrafe3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with Cantidad3Specified in the same way as Cantidad.
        ''' </summary>
        Public Property Cantidad3() As Decimal
            Get
                Return Me.cantidad3Field
            End Get
            Set
                Me.cantidad3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Cantidad3Specified() As Boolean
            Get
                Return Me.cantidad3FieldSpecified
            End Get
            Set
                Me.cantidad3FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each item becomes one Biocarburantes element. A Nothing array writes nothing, and one
        ''' with zero items also writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Biocarburantes")>  _
        Public Property Biocarburantes() As BiocarburantesTipo1()
            Get
                Return Me.biocarburantesField
            End Get
            Set
                Me.biocarburantesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each item becomes one UnsatisfactoryReason element, placed after the Biocarburantes
        ''' elements in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UnsatisfactoryReason")>  _
        Public Property UnsatisfactoryReason() As UnsatisfactoryReasonType1()
            Get
                Return Me.unsatisfactoryReasonField
            End Get
            Set
                Me.unsatisfactoryReasonField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ReportOfReceiptType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class ReportOfReceiptType1
        
        ''' <summary>
        ''' Receipt-level data: arrival date, overall conclusion and optional free text.
        ''' </summary>
        Private dateOfArrivalOfExciseProductsField As Date
        
        Private globalConclusionOfReceiptField As GlobalConclusionOfReceipt
        
        Private complementaryInformationField As LSDComplementaryInformationType1
        
        ''' <summary>
        ''' DataType date writes only the calendar date, so any time-of-day part is dropped. With no
        ''' Specified flag the element is always written, and an unset field goes out as the type's
        ''' default value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfArrivalOfExciseProducts() As Date
            Get
                Return Me.dateOfArrivalOfExciseProductsField
            End Get
            Set
                Me.dateOfArrivalOfExciseProductsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An enumeration with no Specified flag, so the element is always present in serialized
        ''' output, with the default member if it is never set.
        ''' </summary>
        Public Property GlobalConclusionOfReceipt() As GlobalConclusionOfReceipt
            Get
                Return Me.globalConclusionOfReceiptField
            End Get
            Set
                Me.globalConclusionOfReceiptField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same language-plus-text class as UnsatisfactoryReasonType1 for its optional
        ''' free-text element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DestinationOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class DestinationOfficeType1
        
        ''' <summary>
        ''' Holds only the office reference number as a token string. When it is Nothing, the
        ''' element is omitted.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeliveryPlaceTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class DeliveryPlaceTraderType1
        
        ''' <summary>
        ''' Trader identification and address. The string fields become child elements in
        ''' declaration order, and language becomes an attribute of the enclosing element.
        ''' </summary>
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
        ''' Attribute rather than element, so it sits on the enclosing element and is omitted when
        ''' Nothing.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ExciseMovementEaadType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class ExciseMovementEaadType1
        
        ''' <summary>
        ''' Identifies a movement by its reference code and sequence number. It has the same two
        ''' fields as the first two of AttributesType1, but it belongs to the reply schema
        ''' namespace, so the two classes cannot be used in place of each other.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        Private sequenceNumberField As String
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConsigneeTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
        "s/aeat/dit/adu/adi1/emcssw/Ie818V32Sal.xsd")>  _
    Partial Public Class ConsigneeTraderType1
        
        ''' <summary>
        ''' Same layout as DeliveryPlaceTraderType1 plus EoriNumber, which is written between City
        ''' and the language attribute's owning element content, following declaration order.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' An optional token element. When it is Nothing, nothing is written, and the other address
        ''' elements are unaffected.
        ''' </summary>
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
        ''' Written as an attribute of the consignee element, not as a child, matching the language
        ''' attribute in DeliveryPlaceTraderType1.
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
