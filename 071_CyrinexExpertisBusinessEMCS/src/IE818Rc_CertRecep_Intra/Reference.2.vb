' Defines the object tree that XmlSerializer reads and writes for the report-of-receipt response
' message. CD818AType is the root, with a Header and a Body. The body wraps one
' AcceptedOrRejectedReportOfReceiptType, which gathers the validation attributes, the consignee
' and delivery-place traders, the movement reference, the destination office, the receipt report
' and any number of BodyReportOfReceipt entries. Each class stores values in private fields behind
' public properties, and the serialization attributes decide whether a value becomes an element or
' an attribute and how dates and times are written. Ie818RcV32CompletedEventArgs hands an
' asynchronous call's outcome to callers, rethrowing any error before it casts the first result.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace IE818Rc_CertRecep_Intra
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class ReportOfReceiptType
        Inherits Object
        
        ''' <summary>
        ''' Date is a value type, so if the element is absent on read this keeps the Date default
        ''' instead of Nothing. No Specified flag exists to tell the two apart, so the serializer
        ''' always writes it.
        ''' </summary>
        Private dateOfArrivalOfExciseProductsField As Date
        
        Private globalConclusionOfReceiptField As GlobalConclusionOfReceipt
        
        Private complementaryInformationField As LSDComplementaryInformationType
        
        ''' <summary>
        ''' DataType "date" writes only the calendar date in xs:date form, so any time of day held
        ''' in this Date is dropped on output.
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
        ''' With no XmlElement attribute, the element takes the property name, which here is the
        ''' same as the name of its type.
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
        ''' When this is Nothing the serializer writes no ComplementaryInformation element, because
        ''' the property is not marked nillable.
        ''' </summary>
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class DestinationOfficeType
        Inherits Object
        
        ''' <summary>
        ''' Plain string, with no format or length check in this class.
        ''' </summary>
        Private referenceNumberField As String
        
        ''' <summary>
        ''' The token data type here and on the other string properties maps the value to the
        ''' schema's xs:token type, while the value is still held as an ordinary String.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class DeliveryPlaceTraderType
        Inherits Object
        
        ''' <summary>
        ''' Seven string fields hold the identity and address of the delivery place. All but
        ''' language become child elements; language becomes an attribute.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        ''' <summary>
        ''' StreetNumber and Postcode are strings, so leading zeros and letters survive a round trip
        ''' with no numeric parsing.
        ''' </summary>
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
        ''' XmlAttribute puts language on the element that holds this trader rather than in a child
        ''' element. When it is Nothing the attribute is left out.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class ExciseMovementEaadType
        Inherits Object
        
        ''' <summary>
        ''' AadReferenceCode and SequenceNumber travel together under the ExciseMovementEaad element
        ''' of the accepted-or-rejected report.
        ''' </summary>
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' Kept as a String rather than a number, so a value read as 01 is written back as 01, not
        ''' as 1.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class ConsigneeTraderType
        Inherits Object
        
        ''' <summary>
        ''' Same fields as DeliveryPlaceTraderType plus EoriNumber. The two classes share no base
        ''' type, so a change to one layout has to be repeated by hand in the other.
        ''' </summary>
        Private traderidField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' EoriNumber exists only on the consignee; the delivery-place trader has no such field.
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
        ''' Like the delivery-place trader, language is written as an attribute and is left out when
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class AttributesType
        Inherits Object
        
        ''' <summary>
        ''' Holds the validation timestamp. It reaches the XML only when the matching Specified
        ''' property is True.
        ''' </summary>
        Private dateAndTimeOfValidationOfReportOfReceiptField As Date
        
        ''' <summary>
        ''' Backing flag for the Specified property. The serializer's Specified convention keys on
        ''' the property name DateAndTimeOfValidationOfReportOfReceiptSpecified, not on this field's
        ''' name.
        ''' </summary>
        Private dateAndTimeOfValidationOfReportOfReceiptFieldSpecified As Boolean
        
        ''' <summary>
        ''' No DataType is given, so the value is written as a full xs:dateTime including the time
        ''' of day. Setting this alone is not enough: the Specified property must also be True, or
        ''' the element is skipped.
        ''' </summary>
        Public Property DateAndTimeOfValidationOfReportOfReceipt() As Date
            Get
                Return Me.dateAndTimeOfValidationOfReportOfReceiptField
            End Get
            Set
                Me.dateAndTimeOfValidationOfReportOfReceiptField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer sets it to True when it
        ''' reads the element and checks it before writing. For example, if code sets only the
        ''' timestamp and leaves the flag False, the output has no validation element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateAndTimeOfValidationOfReportOfReceiptSpecified() As Boolean
            Get
                Return Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified
            End Get
            Set
                Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class AcceptedOrRejectedReportOfReceiptType
        Inherits Object
        
        ''' <summary>
        ''' Each part of the report is a separate object. Any part left as Nothing is omitted when
        ''' written, so code reading a response should check each part for Nothing before going
        ''' deeper.
        ''' </summary>
        Private attributesField As AttributesType
        
        Private consigneeTraderField As ConsigneeTraderType
        
        Private exciseMovementEaadField As ExciseMovementEaadType
        
        Private deliveryPlaceTraderField As DeliveryPlaceTraderType
        
        Private destinationOfficeField As DestinationOfficeType
        
        Private reportOfReceiptField As ReportOfReceiptType
        
        ''' <summary>
        ''' Holds the array exactly as assigned. Adding an entry means assigning a new, longer
        ''' array.
        ''' </summary>
        Private bodyReportOfReceiptField() As BodyReportOfReceiptType
        
        Public Property Attributes() As AttributesType
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        Public Property ConsigneeTrader() As ConsigneeTraderType
            Get
                Return Me.consigneeTraderField
            End Get
            Set
                Me.consigneeTraderField = value
            End Set
        End Property
        
        Public Property ExciseMovementEaad() As ExciseMovementEaadType
            Get
                Return Me.exciseMovementEaadField
            End Get
            Set
                Me.exciseMovementEaadField = value
            End Set
        End Property
        
        Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType
            Get
                Return Me.deliveryPlaceTraderField
            End Get
            Set
                Me.deliveryPlaceTraderField = value
            End Set
        End Property
        
        Public Property DestinationOffice() As DestinationOfficeType
            Get
                Return Me.destinationOfficeField
            End Get
            Set
                Me.destinationOfficeField = value
            End Set
        End Property
        
        Public Property ReportOfReceipt() As ReportOfReceiptType
            Get
                Return Me.reportOfReceiptField
            End Get
            Set
                Me.reportOfReceiptField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on the array makes each entry its own BodyReportOfReceipt element directly
        ''' under the parent, with no wrapping container element. Nothing writes no entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BodyReportOfReceipt")>  _
        Public Property BodyReportOfReceipt() As BodyReportOfReceiptType()
            Get
                Return Me.bodyReportOfReceiptField
            End Get
            Set
                Me.bodyReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class BodyType
        Inherits Object
        
        ''' <summary>
        ''' The only content of the message body.
        ''' </summary>
        Private acceptedOrRejectedReportOfReceiptField As AcceptedOrRejectedReportOfReceiptType
        
        Public Property AcceptedOrRejectedReportOfReceipt() As AcceptedOrRejectedReportOfReceiptType
            Get
                Return Me.acceptedOrRejectedReportOfReceiptField
            End Get
            Set
                Me.acceptedOrRejectedReportOfReceiptField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/tmsV32.xsd")>  _
    Partial Public Class HeaderType
        Inherits Object
        
        ''' <summary>
        ''' HeaderType is bound to a different schema namespace from the report classes, so the
        ''' header's child elements are qualified by that namespace rather than the report one.
        ''' </summary>
        Private messageSenderField As String
        
        Private nombreSenderField As String
        
        Private messageRecipientField As String
        
        ''' <summary>
        ''' The preparation date and time are kept in two separate Date fields. Each is written with
        ''' only the part its DataType allows.
        ''' </summary>
        Private dateOfPreparationField As Date
        
        Private timeOfPreparationField As Date
        
        Private messageIdentifierField As String
        
        ''' <summary>
        ''' Both identifier strings are stored as given, with no format check in this class.
        ''' </summary>
        Private correlationIdentifierField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageSender() As String
            Get
                Return Me.messageSenderField
            End Get
            Set
                Me.messageSenderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreSender() As String
            Get
                Return Me.nombreSenderField
            End Get
            Set
                Me.nombreSenderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageRecipient() As String
            Get
                Return Me.messageRecipientField
            End Get
            Set
                Me.messageRecipientField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfPreparation() As Date
            Get
                Return Me.dateOfPreparationField
            End Get
            Set
                Me.dateOfPreparationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "time" writes only the time of day, so the calendar date inside this Date is
        ''' discarded on output. The date belongs in DateOfPreparation.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property TimeOfPreparation() As Date
            Get
                Return Me.timeOfPreparationField
            End Get
            Set
                Me.timeOfPreparationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MessageIdentifier() As String
            Get
                Return Me.messageIdentifierField
            End Get
            Set
                Me.messageIdentifierField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property CorrelationIdentifier() As String
            Get
                Return Me.correlationIdentifierField
            End Get
            Set
                Me.correlationIdentifierField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
        "at/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
    Partial Public Class CD818AType
        Inherits Object
        
        ''' <summary>
        ''' Root of the response. Header and Body are independent, and either is Nothing after
        ''' reading if its element was missing.
        ''' </summary>
        Private headerField As HeaderType
        
        Private bodyField As BodyType
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Ie818RcV32CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw results of the asynchronous invocation. Index 0 holds the operation's return value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments from a finished call's
        ''' results, error, cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancellation flag and the user state, which
            ' RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CD818AType
            Get
                ' Runs before any cast. It throws InvalidOperationException if the call was
                ' cancelled, or TargetInvocationException wrapping the stored error if the call
                ' failed, so Result can be read only after a successful call.
                Me.RaiseExceptionIfNecessary
                ' Casts the first result to CD818AType. Any further entries in the array are not
                ' exposed by this class.
                Return CType(Me.results(0),CD818AType)
            End Get
        End Property
    End Class
End Namespace
