' Client proxy and XML-mapped classes for one SOAP operation, Ie810RcV32, which sends a
' DetalleV4Ent holding a single clave value and gets back a CD810AType. Ie810RcV32Service takes
' its endpoint from application settings. It sends the request either blocking through Invoke or
' non-blocking through InvokeAsync; in the second case it raises Ie810RcV32Completed with an
' Ie810RcV32CompletedEventArgs whose Result reads the reply. The reply is a tree: CD810AType holds
' a HeaderType and a BodyType, and the body holds ConfirmationOfCancellationOfEaadType, which in
' turn holds AttributesType, ExciseMovementEaadType and CancellationType. A private flag lets a
' move of Url away from a localhost address drop default credentials, but only when no caller has
' set them.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace IE810Rc_Cancel_Intra

    ''' <summary>
    ''' The binding name and namespace here, and the namespaces on each parameter, return value and
    ''' type below, decide the XML element names the serializer writes and expects; a mismatch makes
    ''' replies fail to deserialize.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie810RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es" & _
        "/aeat/dit/adu/adi1/emcssw/Ie810RcV32.wsdl"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Class Ie810RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first async call and reused afterwards, so every InvokeAsync for this
        ''' operation reports to the same completion method.
        ''' </summary>
        Private Ie810RcV32OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller assigns UseDefaultCredentials, or when the constructor finds a
        ''' non-local URL; while False, the Url setter may still switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' Goes through the shadowed Url setter; MyBase.Url is still Nothing at this point, so
            ' IsLocalFileSystemWebService returns False for it and the setter only stores the
            ' value.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE810Rc_Cancel_Intra_Ie810RcV32Service
            ' A localhost endpoint on port 1024 or above gets default credentials but leaves the
            ' flag False, so a later move to a remote Url can undo that default; any other
            ' endpoint marks credentials as settled.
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
                ' Fires only when leaving a local endpoint whose credentials were chosen here
                ' rather than by a caller. For example, moving from localhost on port 8080 to a
                ' remote host turns default credentials off, while moving between two local
                ' addresses keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False and a
                    ' later Url change is judged the same way.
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
                ' Any assignment, even of the current value, marks credentials as chosen by the
                ' caller, which stops the Url setter from changing them afterwards.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised from OnIe810RcV32OperationCompleted after an Ie810RcV32Async call; handlers read
        ''' the reply through the event argument's Result.
        ''' </summary>
        Public Event Ie810RcV32Completed As Ie810RcV32CompletedEventHandler

        ''' <summary>
        ''' Literal use with bare parameters means the DetalleV4Ent element itself forms the SOAP
        ''' body and the reply body is a single CD810A element, each in the namespace named on it;
        ''' the empty first argument sends an empty SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie810RcV32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent" & _
            "/DetalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD810A", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/a"& _
            "eat/dit/adu/adi1/emcssw/Ie810RcV32Sal.xsd")> CD810AType
            ' Invoke blocks until the reply arrives and throws SoapException for a SOAP fault; the
            ' deserialized CD810A element is the single entry of results.
            Dim results() As Object = Me.Invoke("Ie810RcV32", New Object() {DetalleV4Ent})
            Return CType(results(0),CD810AType)
        End Function

        Public Overloads Sub Ie810RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            ' Passes no user state, so completions of overlapping calls made through this overload
            ' cannot be told apart in the event.
            Me.Ie810RcV32Async(DetalleV4Ent, Nothing)
        End Sub

        ''' <summary>
        ''' Returns at once; userState comes back in the completion event and is also the token
        ''' CancelAsync uses to stop this particular call.
        ''' </summary>
        Public Overloads Sub Ie810RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie810RcV32OperationCompleted Is Nothing) Then
                Me.Ie810RcV32OperationCompleted = AddressOf Me.OnIe810RcV32OperationCompleted
            End If
            Me.InvokeAsync("Ie810RcV32", New Object() {DetalleV4Ent}, Me.Ie810RcV32OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Callback handed to InvokeAsync; it repackages the result array, error, cancel flag and
        ''' user state into Ie810RcV32CompletedEventArgs.
        ''' </summary>
        Private Sub OnIe810RcV32OperationCompleted(ByVal arg As Object)
            ' Ie810RcV32CompletedEvent is the hidden backing delegate of the event and is Nothing
            ' while no handler is attached, in which case the outcome is dropped.
            If (Not (Me.Ie810RcV32CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ie810RcV32Completed(Me, New Ie810RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Stops the pending async call that was started with the same userState.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Tests for localhost on a non-privileged port: host localhost in any letter case with
        ''' port 8080 gives True, while port 80 (the HTTP default when none is written) gives False,
        ''' as does any other host name, including a numeric loopback address.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A value that is not an absolute URI makes this constructor throw UriFormatException,
            ' which then escapes from the Url setter or the service constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request payload with a single clave string, serialized as a child element in the
    ''' DetalleV4Ent schema namespace, which differs from the namespace of the reply types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4En" & _
        "t.xsd")>  _
    Public Class DetalleV4Ent

        Private claveField As String

        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' language is written as an XML attribute and Value as the element's text content, both typed
    ''' as xs:token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class LSDComplementaryInformationType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(ByVal value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(ByVal value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' ComplementaryInformation is left out of the XML when it is Nothing, and is Nothing after
    ''' reading a reply that lacks it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                 "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class CancellationType

        Private cancellationReasonCodeField As String

        Private complementaryInformationField As LSDComplementaryInformationType

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CancellationReasonCode() As String
            Get
                Return Me.cancellationReasonCodeField
            End Get
            Set(ByVal value As String)
                Me.cancellationReasonCodeField = value
            End Set
        End Property

        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set(ByVal value As LSDComplementaryInformationType)
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds only AadReferenceCode, typed as xs:token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
      "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class ExciseMovementEaadType

        Private aadReferenceCodeField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set(ByVal value As String)
                Me.aadReferenceCodeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                  "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class AttributesType

        ''' <summary>
        ''' Date is a value type and can never be Nothing, so whether the element is present is
        ''' tracked by the companion Specified flag rather than by this value.
        ''' </summary>
        Private dateAndTimeOfValidationOfCancellationField As Date

        Private dateAndTimeOfValidationOfCancellationFieldSpecified As Boolean

        Public Property DateAndTimeOfValidationOfCancellation() As Date
            Get
                Return Me.dateAndTimeOfValidationOfCancellationField
            End Get
            Set(ByVal value As Date)
                Me.dateAndTimeOfValidationOfCancellationField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes the date only while this is True and sets it True when the element
        ''' is read; if it is False, the date property keeps the default Date value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DateAndTimeOfValidationOfCancellationSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfCancellationFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.dateAndTimeOfValidationOfCancellationFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each of the three parts is Nothing when the reply omits it, so callers must check before
    ''' reading nested properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
        "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class ConfirmationOfCancellationOfEaadType

        Private attributesField As AttributesType

        Private exciseMovementEaadField As ExciseMovementEaadType

        Private cancellationField As CancellationType

        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set(ByVal value As AttributesType)
                Me.attributesField = value
            End Set
        End Property

        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set(ByVal value As ExciseMovementEaadType)
                Me.exciseMovementEaadField = value
            End Set
        End Property

        Public Property Cancellation() As CancellationType
            Get
                Return Me.cancellationField
            End Get
            Set(ByVal value As CancellationType)
                Me.cancellationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Single-child wrapper: the confirmation data sits at
    ''' CD810AType.Body.ConfirmationOfCancellationOfEaad.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class BodyType

        Private confirmationOfCancellationOfEaadField As ConfirmationOfCancellationOfEaadType

        Public Property ConfirmationOfCancellationOfEaad() As ConfirmationOfCancellationOfEaadType
            Get
                Return Me.confirmationOfCancellationOfEaadField
            End Get
            Set(ByVal value As ConfirmationOfCancellationOfEaadType)
                Me.confirmationOfCancellationOfEaadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its namespace is a different schema from the body types, so the header elements are
    ''' qualified differently in the same reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
                 "u/adi1/emcssw/tmsV32.xsd")> _
    Public Class HeaderType

        Private messageSenderField As String

        Private nombreSenderField As String

        Private messageRecipientField As String

        Private dateOfPreparationField As Date

        Private timeOfPreparationField As Date

        Private messageIdentifierField As String

        Private correlationIdentifierField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageSender() As String
            Get
                Return Me.messageSenderField
            End Get
            Set(ByVal value As String)
                Me.messageSenderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NombreSender() As String
            Get
                Return Me.nombreSenderField
            End Get
            Set(ByVal value As String)
                Me.nombreSenderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageRecipient() As String
            Get
                Return Me.messageRecipientField
            End Get
            Set(ByVal value As String)
                Me.messageRecipientField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as xs:date, so only the date part is written or read and any time of day in
        ''' this value is ignored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property DateOfPreparation() As Date
            Get
                Return Me.dateOfPreparationField
            End Get
            Set(ByVal value As Date)
                Me.dateOfPreparationField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as xs:time, so only the time of day carries meaning; the date part of this
        ''' value is not taken from the message.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
        Public Property TimeOfPreparation() As Date
            Get
                Return Me.timeOfPreparationField
            End Get
            Set(ByVal value As Date)
                Me.timeOfPreparationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MessageIdentifier() As String
            Get
                Return Me.messageIdentifierField
            End Get
            Set(ByVal value As String)
                Me.messageIdentifierField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CorrelationIdentifier() As String
            Get
                Return Me.correlationIdentifierField
            End Get
            Set(ByVal value As String)
                Me.correlationIdentifierField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the reply, mapped to the CD810A element by the return attribute on Ie810RcV32;
    ''' Header and Body are each Nothing if the reply lacks them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/ad" & _
      "u/adi1/emcssw/Ie810RcV32Sal.xsd")> _
    Public Class CD810AType

        Private headerField As HeaderType

        Private bodyField As BodyType

        Public Property Header() As HeaderType
            Get
                Return Me.headerField
            End Get
            Set(ByVal value As HeaderType)
                Me.headerField = value
            End Set
        End Property

        Public Property Body() As BodyType
            Get
                Return Me.bodyField
            End Get
            Set(ByVal value As BodyType)
                Me.bodyField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Holds the raw results array from InvokeAsync; Result checks the outcome before casting entry
    ''' 0 to the reply type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Ie810RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CD810AType
            Get
                ' Throws TargetInvocationException wrapping the call's error, or
                ' InvalidOperationException for a cancelled call, so the cast below runs only
                ' after a success.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CD810AType)
            End Get
        End Property
    End Class

End Namespace
