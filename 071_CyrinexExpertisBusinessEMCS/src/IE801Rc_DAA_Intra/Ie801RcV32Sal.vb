' Calls the remote Ie801RcV32 SOAP operation and maps its request and response to and from XML.
' Ie801RcV32Service sends a DetalleV4Ent as the whole SOAP body and returns the CD801AType read
' back, either by blocking or by raising Ie801RcV32Completed through the base protocol's async
' machinery. The service keeps one piece of its own state, a flag recording whether default
' credentials were chosen explicitly. The constructor and the shadowed Url and
' UseDefaultCredentials properties all read and write that flag, so their order of assignments
' matters. The remaining classes are plain data holders for the response body. Optional numeric
' values are paired with Specified flags, and several text types share a
' language-attribute-plus-text shape.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services

Namespace IE801Rc_DAA_Intra
    ''' <summary>
    ''' SoapHttpClientProtocol supplies Invoke, InvokeAsync, timeouts and credential handling. The
    ''' WebServiceBinding attribute names the binding whose operations this class calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Ie801RcV32SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32.wsdl")>  _
    Public Class Ie801RcV32Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback passed to InvokeAsync. It is built on the first async call and
        ''' reused for every later one.
        ''' </summary>
        Private Ie801RcV32OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the constructor's automatic choice for a localhost URL stands. It
        ''' becomes True whenever a caller assigns UseDefaultCredentials, or when the configured URL
        ''' is not local. The Url setter consults it before changing credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' This goes through the shadowed Url setter. MyBase.Url is still Nothing at this
            ' point, so IsLocalFileSystemWebService returns False for it and the setter leaves
            ' credentials alone.
            Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE801Rc_DAA_Intra_Ie801RcV32Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to True as a side effect.
                ' The next line must therefore reset it to record that this choice was automatic;
                ' swapping the two lines would leave the flag True.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the flag is set so that later Url changes never alter
                ' credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows only takes effect when the call goes through an Ie801RcV32Service reference.
        ''' Code holding the object as a SoapHttpClientProtocol reaches the base Url directly and
        ''' skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Worked case: the service is built with a localhost URL on port 8080, so default
                ' credentials are on and the flag is False. When Url is then set to a remote host,
                ' all three conditions hold and default credentials are switched off before the
                ' new URL is stored. If the caller had assigned UseDefaultCredentials at any
                ' point, the flag is True and nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the automatic change does not mark the flag as
                    ' explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks the credentials as chosen
        ''' by the caller. From then on the Url setter leaves them unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised from OnIe801RcV32OperationCompleted, and only when at least one handler is
        ''' attached at the moment the call finishes.
        ''' </summary>
        Public Event Ie801RcV32Completed As Ie801RcV32CompletedEventHandler

        ''' <summary>
        ''' The Literal use and Bare style make the DetalleV4Ent object itself the SOAP body
        ''' element, not a child of an operation wrapper. The response body is read as the CD801A
        ''' element in the response schema's namespace. The empty first argument sends an empty
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ie801RcV32(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/ad"& _
            "ws/banent/DetalleV4Ent.xsd")> ByVal DetalleV4Ent As DetalleV4Ent) As <System.Xml.Serialization.XmlElementAttribute("CD801A", [Namespace]:="https://www3.agenciatributaria."& _
            "gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie80"& _
            "1RcV32Sal.xsd")> CD801AType
            ' Invoke serializes the argument, blocks until the response arrives, and deserializes
            ' the body into results(0). A SOAP fault surfaces as a SoapException and a transport
            ' failure as a WebException, so neither returns Nothing.
            Dim results() As Object = Me.Invoke("Ie801RcV32", New Object() {DetalleV4Ent})
            Return CType(results(0),CD801AType)
        End Function

        ''' <summary>
        ''' Starts the call with no user state. Completion is still reported through
        ''' Ie801RcV32Completed.
        ''' </summary>
        Public Overloads Sub Ie801RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent)
            Me.Ie801RcV32Async(DetalleV4Ent, Nothing)
        End Sub

        ''' <summary>
        ''' InvokeAsync returns at once. When the exchange ends, the protocol passes an
        ''' InvokeCompletedEventArgs to the cached callback. userState is handed back in that result
        ''' and is the value CancelAsync uses to pick the pending call.
        ''' </summary>
        Public Overloads Sub Ie801RcV32Async(ByVal DetalleV4Ent As DetalleV4Ent, ByVal userState As Object)
            If (Me.Ie801RcV32OperationCompleted Is Nothing) Then
                Me.Ie801RcV32OperationCompleted = AddressOf Me.OnIe801RcV32OperationCompleted
            End If
            Me.InvokeAsync("Ie801RcV32", New Object() {DetalleV4Ent}, Me.Ie801RcV32OperationCompleted, userState)
        End Sub

        Private Sub OnIe801RcV32OperationCompleted(ByVal arg As Object)
            ' The event's backing delegate is Nothing when no handler is attached. In that case
            ' the finished call's result and any error are dropped silently.
            If (Not (Me.Ie801RcV32CompletedEvent) Is Nothing) Then
                ' The protocol always supplies InvokeCompletedEventArgs here. Its Results value is
                ' what the synchronous path would have returned, and Error and Cancelled describe
                ' how the call ended.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are copied into the operation-specific arguments, and the sender
                ' is this service instance.
                RaiseEvent Ie801RcV32Completed(Me, New Ie801RcV32CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call that was started with the
        ''' same userState. The completed event then still fires, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats a URL as local only when it names localhost on a non-privileged port. A Nothing
        ''' or empty URL counts as not local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. A bad
            ' configured URL therefore fails in the constructor, before any call is made.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Examples: localhost on port 8080 gives port 8080 and host "localhost", so True.
            ' localhost with no port uses 80 for http, so False. A loopback IP address on port
            ' 8080 has a host that is not "localhost", so also False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request body for Ie801RcV32. Its XmlType namespace matches the namespace on the operation's
    ''' parameter, not the response types' namespace, so the two must be changed together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/ADUA/internet/es/aeat/dit/adu/adws/banent/DetalleV4En"& _
        "t.xsd")>  _
    Public Class DetalleV4Ent

        Private claveField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' With no XmlElement name given, the serializer uses the property name as the element
        ''' name, lower-case included. Renaming the property therefore renames the element on the
        ''' wire.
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

    ''' <summary>
    ''' Wraps a single code so WineProductType can carry a repeated list of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class WineOperationType

        Private wineOperationCodeField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property WineOperationCode() As String
            Get
                Return Me.wineOperationCodeField
            End Get
            Set
                Me.wineOperationCodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shape shared by the LSD types below: language becomes an attribute and Value becomes the
    ''' element's text content. The element's own name comes from the property that holds the
    ''' object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDOtherInformationType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' An XML attribute rather than an element, and it is left out when Nothing.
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
        ''' XmlText writes Value as the element's character content. A type using XmlText cannot
        ''' also hold child elements, so any addition here must be another attribute.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class WineProductType

        Private wineProductCategoryField As CategoryOfWineProduct

        Private wineGrowingZoneCodeField As String

        Private thirdCountryOfOriginField As String

        Private otherInformationField As LSDOtherInformationType

        ''' <summary>
        ''' Through the XmlElement attribute on WineOperation, each item is written as its own
        ''' WineOperation sibling with no wrapping element. A Nothing array writes none.
        ''' </summary>
        Private wineOperationField() As WineOperationType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        Public Property WineProductCategory() As CategoryOfWineProduct
            Get
                Return Me.wineProductCategoryField
            End Get
            Set
                Me.wineProductCategoryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property WineGrowingZoneCode() As String
            Get
                Return Me.wineGrowingZoneCodeField
            End Get
            Set
                Me.wineGrowingZoneCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ThirdCountryOfOrigin() As String
            Get
                Return Me.thirdCountryOfOriginField
            End Get
            Set
                Me.thirdCountryOfOriginField = value
            End Set
        End Property

        Public Property OtherInformation() As LSDOtherInformationType
            Get
                Return Me.otherInformationField
            End Get
            Set
                Me.otherInformationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("WineOperation")>  _
        Public Property WineOperation() As WineOperationType()
            Get
                Return Me.wineOperationField
            End Get
            Set
                Me.wineOperationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one package entry of a body record. All of its values are text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class PackageType

        Private kindOfPackagesField As String

        ''' <summary>
        ''' The count is kept as a token string and never parsed, so leading zeros or non-digit text
        ''' pass through unchanged in both directions.
        ''' </summary>
        Private numberOfPackagesField As String

        Private commercialSealIdentificationField As String

        Private sealInformationField As LSDSealInformationType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property KindOfPackages() As String
            Get
                Return Me.kindOfPackagesField
            End Get
            Set
                Me.kindOfPackagesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumberOfPackages() As String
            Get
                Return Me.numberOfPackagesField
            End Get
            Set
                Me.numberOfPackagesField = value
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

        Public Property SealInformation() As LSDSealInformationType
            Get
                Return Me.sealInformationField
            End Get
            Set
                Me.sealInformationField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDSealInformationType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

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
    ''' Same structure as LSDSealInformationType. A separate class keeps its own schema type name,
    ''' because XmlType without a TypeName takes the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDBrandNameOfProductsType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDCommercialDescriptionType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDDesignationOfOriginType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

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
    ''' Same attribute-plus-text shape, used by BodyEaadType.FiscalMark.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDFiscalMarkType

        Private languageField As String

        Private valueField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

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
    ''' One body record of the response. Reference-typed members that are Nothing are left out of
    ''' the XML, while value-typed ones follow the Specified rules on their companions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class BodyEaadType

        Private bodyRecordUniqueReferenceField As String

        Private exciseProductCodeField As String

        Private cnCodeField As String

        ''' <summary>
        ''' Quantity, GrossWeight and NetWeight have no Specified companion, so they are always
        ''' written and show 0 when never set. Decimals are written in invariant form, for example
        ''' 12.5 as "12.5".
        ''' </summary>
        Private quantityField As Decimal

        Private grossWeightField As Decimal

        Private netWeightField As Decimal

        Private alcoholicStrengthField As Decimal

        ''' <summary>
        ''' The serializer writes AlcoholicStrength only when this is True, and sets it to True when
        ''' the element is read. Setting AlcoholicStrength to 12.5 while leaving this False drops
        ''' the element from the output.
        ''' </summary>
        Private alcoholicStrengthFieldSpecified As Boolean

        Private degreePlatoField As Decimal

        ''' <summary>
        ''' Same rule for DegreePlato: when False the value is neither written nor trusted after
        ''' reading, even if it is not 0.
        ''' </summary>
        Private degreePlatoFieldSpecified As Boolean

        Private fiscalMarkField As LSDFiscalMarkType

        Private fiscalMarkUsedFlagField As Flag

        ''' <summary>
        ''' Same rule for FiscalMarkUsedFlag. A value read without its element present stays at the
        ''' type's default, with this flag False.
        ''' </summary>
        Private fiscalMarkUsedFlagFieldSpecified As Boolean

        Private designationOfOriginField As LSDDesignationOfOriginType

        Private sizeOfProducerField As String

        Private densityField As Decimal

        ''' <summary>
        ''' Same rule for Density. Callers that fill Density must also set this, or the element is
        ''' left out.
        ''' </summary>
        Private densityFieldSpecified As Boolean

        Private commercialDescriptionField As LSDCommercialDescriptionType

        Private brandNameOfProductsField As LSDBrandNameOfProductsType

        ''' <summary>
        ''' Written as repeated Package elements, following the pattern of
        ''' WineProductType.WineOperation.
        ''' </summary>
        Private packageField() As PackageType

        Private wineProductField As WineProductType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property BodyRecordUniqueReference() As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set
                Me.bodyRecordUniqueReferenceField = value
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CnCode() As String
            Get
                Return Me.cnCodeField
            End Get
            Set
                Me.cnCodeField = value
            End Set
        End Property

        Public Property Quantity() As Decimal
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

        Public Property GrossWeight() As Decimal
            Get
                Return Me.grossWeightField
            End Get
            Set
                Me.grossWeightField = value
            End Set
        End Property

        Public Property NetWeight() As Decimal
            Get
                Return Me.netWeightField
            End Get
            Set
                Me.netWeightField = value
            End Set
        End Property

        Public Property AlcoholicStrength() As Decimal
            Get
                Return Me.alcoholicStrengthField
            End Get
            Set
                Me.alcoholicStrengthField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AlcoholicStrengthSpecified() As Boolean
            Get
                Return Me.alcoholicStrengthFieldSpecified
            End Get
            Set
                Me.alcoholicStrengthFieldSpecified = value
            End Set
        End Property

        Public Property DegreePlato() As Decimal
            Get
                Return Me.degreePlatoField
            End Get
            Set
                Me.degreePlatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DegreePlatoSpecified() As Boolean
            Get
                Return Me.degreePlatoFieldSpecified
            End Get
            Set
                Me.degreePlatoFieldSpecified = value
            End Set
        End Property

        Public Property FiscalMark() As LSDFiscalMarkType
            Get
                Return Me.fiscalMarkField
            End Get
            Set
                Me.fiscalMarkField = value
            End Set
        End Property

        Public Property FiscalMarkUsedFlag() As Flag
            Get
                Return Me.fiscalMarkUsedFlagField
            End Get
            Set
                Me.fiscalMarkUsedFlagField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FiscalMarkUsedFlagSpecified() As Boolean
            Get
                Return Me.fiscalMarkUsedFlagFieldSpecified
            End Get
            Set
                Me.fiscalMarkUsedFlagFieldSpecified = value
            End Set
        End Property

        Public Property DesignationOfOrigin() As LSDDesignationOfOriginType
            Get
                Return Me.designationOfOriginField
            End Get
            Set
                Me.designationOfOriginField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SizeOfProducer() As String
            Get
                Return Me.sizeOfProducerField
            End Get
            Set
                Me.sizeOfProducerField = value
            End Set
        End Property

        Public Property Density() As Decimal
            Get
                Return Me.densityField
            End Get
            Set
                Me.densityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensitySpecified() As Boolean
            Get
                Return Me.densityFieldSpecified
            End Get
            Set
                Me.densityFieldSpecified = value
            End Set
        End Property

        Public Property CommercialDescription() As LSDCommercialDescriptionType
            Get
                Return Me.commercialDescriptionField
            End Get
            Set
                Me.commercialDescriptionField = value
            End Set
        End Property

        Public Property BrandNameOfProducts() As LSDBrandNameOfProductsType
            Get
                Return Me.brandNameOfProductsField
            End Get
            Set
                Me.brandNameOfProductsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("Package")>  _
        Public Property Package() As PackageType()
            Get
                Return Me.packageField
            End Get
            Set
                Me.packageField = value
            End Set
        End Property

        Public Property WineProduct() As WineProductType
            Get
                Return Me.wineProductField
            End Get
            Set
                Me.wineProductField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Trader block in which every field except language is an xs:token element. Each element that
    ''' is Nothing is left out, and nothing here requires any field to be set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
        "it/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class GuarantorTraderType

        Private traderExciseNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private cityField As String

        Private postcodeField As String

        Private vatNumberField As String

        Private languageField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property TraderExciseNumber() As String
            Get
                Return Me.traderExciseNumberField
            End Get
            Set
                Me.traderExciseNumberField = value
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
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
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
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set
                Me.vatNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute on the guarantor element itself rather than as a child element,
        ''' and left out when Nothing.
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
