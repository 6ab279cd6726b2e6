' Defines the object shapes that XmlSerializer maps to and from a report-of-receipt XML message,
' plus the event arguments that deliver such a message when it arrives asynchronously. The root
' CD818AType pairs a HeaderType with a BodyType. The body holds one
' AcceptedOrRejectedReportOfReceiptType, which gathers the trader, movement, delivery place,
' destination office, receipt summary and a repeated list of per-line BodyReportOfReceiptType
' records. Each class is a property bag over private fields with no logic, so element names, data
' types and which optional elements are written come entirely from the serialization attributes
' and the Boolean Specified flags paired with optional value-type elements.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
Public Class BodyReportOfReceiptType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property BodyRecordUniqueReference() As String
        Get
            ' Marked as an xs:token element, so the string is written as given. A Nothing value
            ' leaves the element out rather than writing an empty one, which is why string members
            ' need no Specified flag.
            Return Me.bodyRecordUniqueReferenceField
        End Get
        Set
            Me.bodyRecordUniqueReferenceField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IndicatorOfShortageOrExcess() As IndicatorOfShortageOrExcess
        Get
            ' Written by member name as E or S. An instance that never assigns this still holds E,
            ' the enum's first member, so only IndicatorOfShortageOrExcessSpecified tells "not
            ' given" apart from E.
            Return Me.indicatorOfShortageOrExcessField
        End Get
        Set
            Me.indicatorOfShortageOrExcessField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IndicatorOfShortageOrExcessSpecified() As Boolean
        Get
            ' XmlIgnore keeps this flag out of the XML. XmlSerializer finds it by its name
            ' pattern, writes IndicatorOfShortageOrExcess only while it is True, and sets it to
            ' True when reading a message that contains the element.
            Return Me.indicatorOfShortageOrExcessFieldSpecified
        End Get
        Set
            Me.indicatorOfShortageOrExcessFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ObservedShortageOrExcess() As Decimal
        Get
            ' Decimal defaults to 0, which looks the same as an observed quantity of zero. The
            ' value reaches the XML only when ObservedShortageOrExcessSpecified is True, so an
            ' explicit 0 is sent only if the flag is set as well.
            Return Me.observedShortageOrExcessField
        End Get
        Set
            Me.observedShortageOrExcessField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ObservedShortageOrExcessSpecified() As Boolean
        Get
            Return Me.observedShortageOrExcessFieldSpecified
        End Get
        Set
            Me.observedShortageOrExcessFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ExciseProductCode() As String
        Get
            ' Unlike the Decimal members, this string has no Specified partner, because assigning
            ' Nothing already suppresses the element.
            Return Me.exciseProductCodeField
        End Get
        Set
            Me.exciseProductCodeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RefusedQuantity() As Decimal
        Get
            ' Follows the same rule as ObservedShortageOrExcess: an unset instance holds 0 and
            ' writes nothing unless RefusedQuantitySpecified is True.
            Return Me.refusedQuantityField
        End Get
        Set
            Me.refusedQuantityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RefusedQuantitySpecified() As Boolean
        Get
            Return Me.refusedQuantityFieldSpecified
        End Get
        Set
            Me.refusedQuantityFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("UnsatisfactoryReason")>  _
    Public Property UnsatisfactoryReason() As UnsatisfactoryReasonType()
        Get
            ' Because the XmlElement attribute sits on an array, each entry becomes a repeated
            ' UnsatisfactoryReason sibling element directly inside this record, with no wrapping
            ' container element. A Nothing array writes none.
            Return Me.unsatisfactoryReasonField
        End Get
        Set
            ' The array is stored by reference, so changes the caller later makes to its own array
            ' also show up here.
            Me.unsatisfactoryReasonField = value
        End Set
    End Property

    Private bodyRecordUniqueReferenceField As String

    Private indicatorOfShortageOrExcessField As IndicatorOfShortageOrExcess

    ''' <summary>
    ''' False on a new instance, so a freshly built record omits the indicator until the Specified
    ''' property is set.
    ''' </summary>
    Private indicatorOfShortageOrExcessFieldSpecified As Boolean

    Private observedShortageOrExcessField As Decimal

    ''' <summary>
    ''' Starts False like the other flags, keeping ObservedShortageOrExcess out of the output by
    ''' default.
    ''' </summary>
    Private observedShortageOrExcessFieldSpecified As Boolean

    Private exciseProductCodeField As String

    Private refusedQuantityField As Decimal

    ''' <summary>
    ''' Starts False, keeping RefusedQuantity out of the output by default.
    ''' </summary>
    Private refusedQuantityFieldSpecified As Boolean

    Private unsatisfactoryReasonField() As UnsatisfactoryReasonType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
Public Class ReportOfReceiptType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property DateOfArrivalOfExciseProducts() As Date
        Get
            ' DataType date makes XmlSerializer write only the calendar-date part, so any time of
            ' day held in the value is dropped. On reading, the result carries midnight as its
            ' time.
            Return Me.dateOfArrivalOfExciseProductsField
        End Get
        Set
            ' There is no Specified flag, so this element is always written. An instance that
            ' never sets it serializes Date.MinValue's date.
            Me.dateOfArrivalOfExciseProductsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property GlobalConclusionOfReceipt() As GlobalConclusionOfReceipt
        Get
            ' Always written as well. An unset instance sends Item1, which the serializer writes
            ' as the text 1, because Item1 is the enum's first member and therefore its default
            ' value.
            Return Me.globalConclusionOfReceiptField
        End Get
        Set
            Me.globalConclusionOfReceiptField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ComplementaryInformation() As LSDComplementaryInformationType
        Get
            ' A Nothing reference leaves the ComplementaryInformation element out entirely.
            Return Me.complementaryInformationField
        End Get
        Set
            Me.complementaryInformationField = value
        End Set
    End Property

    Private dateOfArrivalOfExciseProductsField As Date

    ''' <summary>
    ''' Holds Item1 from construction onward, so the default conclusion is sent unless a caller
    ''' assigns another member.
    ''' </summary>
    Private globalConclusionOfReceiptField As GlobalConclusionOfReceipt

    Private complementaryInformationField As LSDComplementaryInformationType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
Public Class DestinationOfficeType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ReferenceNumber() As String
        Get
            ' The only member of DestinationOfficeType. A Nothing value still produces an empty
            ' DestinationOffice element whenever the containing object is assigned.
            Return Me.referenceNumberField
        End Get
        Set
            Me.referenceNumberField = value
        End Set
    End Property

    Private referenceNumberField As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
Public Class DeliveryPlaceTraderType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            ' All six address-style members and the trader id are xs:token strings, and each is
            ' omitted when Nothing. Nothing in this class checks their length or format.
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
            ' XmlAttribute places language as an attribute on the DeliveryPlaceTrader element
            ' instead of as a child element. A Nothing value omits the attribute.
            Return Me.languageField
        End Get
        Set
            Me.languageField = value
        End Set
    End Property

    Private traderidField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private postcodeField As String

    Private cityField As String

    Private languageField As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ExciseMovementEaadType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property AadReferenceCode() As String
        Get
            ' Held as an opaque token string. The class does not check its form or length.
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
            ' Kept as a string rather than a number, so the value is sent and received exactly as
            ' written, including any leading zeros.
            Return Me.sequenceNumberField
        End Get
        Set
            Me.sequenceNumberField = value
        End Set
    End Property

    Private aadReferenceCodeField As String

    Private sequenceNumberField As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ConsigneeTraderType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Traderid() As String
        Get
            ' Has the same element layout as DeliveryPlaceTraderType plus an EoriNumber element.
            ' The two classes share no base type, so a change to one is not carried over to the
            ' other.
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
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property EoriNumber() As String
        Get
            ' XmlSerializer writes child elements in the order these properties are declared.
            ' EoriNumber therefore follows City, and moving it would change the element order in
            ' the output.
            Return Me.eoriNumberField
        End Get
        Set
            Me.eoriNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property language() As String
        Get
            ' Written as an attribute of the ConsigneeTrader element, not as a child element, and
            ' left out when Nothing.
            Return Me.languageField
        End Get
        Set
            Me.languageField = value
        End Set
    End Property

    Private traderidField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private postcodeField As String

    Private cityField As String

    Private eoriNumberField As String

    Private languageField As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd")>  _
Public Class AttributesType

    '''<remarks/>
    Public Property DateAndTimeOfValidationOfReportOfReceipt() As Date
        Get
            ' No DataType is given, so this Date is written as a full xs:dateTime including the
            ' time of day, unlike the date-only members elsewhere in this file.
            Return Me.dateAndTimeOfValidationOfReportOfReceiptField
        End Get
        Set
            Me.dateAndTimeOfValidationOfReportOfReceiptField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DateAndTimeOfValidationOfReportOfReceiptSpecified() As Boolean
        Get
            ' The timestamp is emitted only while this is True. Otherwise an assigned
            ' AttributesType serializes as an empty Attributes element.
            Return Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified
        End Get
        Set
            Me.dateAndTimeOfValidationOfReportOfReceiptFieldSpecified = value
        End Set
    End Property

    Private dateAndTimeOfValidationOfReportOfReceiptField As Date

    Private dateAndTimeOfValidationOfReportOfReceiptFieldSpecified As Boolean
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AcceptedOrRejectedReportOfReceiptType

    '''<remarks/>
    Public Property Attributes() As AttributesType
        Get
            ' Each nested part here is a reference that starts as Nothing and is left out of the
            ' XML until assigned. The parts are written in the order these properties are
            ' declared.
            Return Me.attributesField
        End Get
        Set
            Me.attributesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ConsigneeTrader() As ConsigneeTraderType
        Get
            Return Me.consigneeTraderField
        End Get
        Set
            Me.consigneeTraderField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ExciseMovementEaad() As ExciseMovementEaadType
        Get
            Return Me.exciseMovementEaadField
        End Get
        Set
            Me.exciseMovementEaadField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DeliveryPlaceTrader() As DeliveryPlaceTraderType
        Get
            Return Me.deliveryPlaceTraderField
        End Get
        Set
            Me.deliveryPlaceTraderField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DestinationOffice() As DestinationOfficeType
        Get
            Return Me.destinationOfficeField
        End Get
        Set
            Me.destinationOfficeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ReportOfReceipt() As ReportOfReceiptType
        Get
            Return Me.reportOfReceiptField
        End Get
        Set
            Me.reportOfReceiptField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("BodyReportOfReceipt")>  _
    Public Property BodyReportOfReceipt() As BodyReportOfReceiptType()
        Get
            ' Each array entry becomes one repeated BodyReportOfReceipt element placed directly
            ' inside this element, one for each reported line.
            Return Me.bodyReportOfReceiptField
        End Get
        Set
            Me.bodyReportOfReceiptField = value
        End Set
    End Property

    Private attributesField As AttributesType

    Private consigneeTraderField As ConsigneeTraderType

    Private exciseMovementEaadField As ExciseMovementEaadType

    Private deliveryPlaceTraderField As DeliveryPlaceTraderType

    Private destinationOfficeField As DestinationOfficeType

    Private reportOfReceiptField As ReportOfReceiptType

    Private bodyReportOfReceiptField() As BodyReportOfReceiptType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class BodyType

    '''<remarks/>
    Public Property AcceptedOrRejectedReportOfReceipt() As AcceptedOrRejectedReportOfReceiptType
        Get
            ' The body wraps a single report. Readers reach the data through
            ' Body.AcceptedOrRejectedReportOfReceipt and must check each level for Nothing, since
            ' no level is created by default.
            Return Me.acceptedOrRejectedReportOfReceiptField
        End Get
        Set
            Me.acceptedOrRejectedReportOfReceiptField = value
        End Set
    End Property

    Private acceptedOrRejectedReportOfReceiptField As AcceptedOrRejectedReportOfReceiptType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/tmsV32.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class HeaderType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageSender() As String
        Get
            ' The XmlType attribute on HeaderType gives these child elements a different XML
            ' namespace from the body classes. Moving a property between the header and a body
            ' class would therefore change its namespace in the message.
            Return Me.messageSenderField
        End Get
        Set
            Me.messageSenderField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NombreSender() As String
        Get
            Return Me.nombreSenderField
        End Get
        Set
            Me.nombreSenderField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageRecipient() As String
        Get
            Return Me.messageRecipientField
        End Get
        Set
            Me.messageRecipientField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property DateOfPreparation() As Date
        Get
            ' DateOfPreparation and TimeOfPreparation are two separate Date values. This one keeps
            ' only the date when written, and the next keeps only the time of day, so one moment
            ' in time must be assigned to both when building a header.
            Return Me.dateOfPreparationField
        End Get
        Set
            Me.dateOfPreparationField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
    Public Property TimeOfPreparation() As Date
        Get
            ' With DataType time, only the time of day is written. The date part of a value read
            ' back carries no meaning, so compare only its TimeOfDay.
            Return Me.timeOfPreparationField
        End Get
        Set
            Me.timeOfPreparationField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MessageIdentifier() As String
        Get
            ' Both identifiers are opaque token strings. Nothing here ties a CorrelationIdentifier
            ' to an earlier MessageIdentifier, so any matching of a reply to its request is left
            ' to the caller.
            Return Me.messageIdentifierField
        End Get
        Set
            Me.messageIdentifierField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CorrelationIdentifier() As String
        Get
            Return Me.correlationIdentifierField
        End Get
        Set
            Me.correlationIdentifierField = value
        End Set
    End Property

    Private messageSenderField As String

    Private nombreSenderField As String

    Private messageRecipientField As String

    Private dateOfPreparationField As Date

    ''' <summary>
    ''' Stored as a full Date even though only its time portion reaches the XML.
    ''' </summary>
    Private timeOfPreparationField As Date

    Private messageIdentifierField As String

    Private correlationIdentifierField As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/Ie818RcV32Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CD818AType

    '''<remarks/>
    Public Property Header() As HeaderType
        Get
            ' Root of the message. Header and Body both start as Nothing and must be assigned
            ' before serializing if the XML is to contain them.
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

    Private headerField As HeaderType

    Private bodyField As BodyType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Ie818RcV32CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the raw return values handed over by the caller that raises the completion event. Only
    ''' the first slot is ever read.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend limits construction to this assembly. The base class keeps the error, the
    ''' cancellation flag and the caller's state object, while this class keeps only the results
    ''' array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is kept by reference and is not unpacked until Result is read.
        Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As CD818AType
        Get
            ' If the call failed or was cancelled, RaiseExceptionIfNecessary throws before any
            ' cast takes place. Event handlers should check Error and Cancelled before reading
            ' Result.
            Me.RaiseExceptionIfNecessary
            ' The response message is expected at index 0. CType throws InvalidCastException if
            ' that slot holds any other type, and returns Nothing if the slot holds Nothing.
            Return CType(Me.results(0),CD818AType)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum GlobalConclusionOfReceipt

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("21")>  _
    Item21

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("22")>  _
    Item22

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("23")>  _
    Item23
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub Ie818RcV32CompletedEventHandler(ByVal sender As Object, ByVal e As Ie818RcV32CompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _ 
    "/dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum IndicatorOfShortageOrExcess

    '''<remarks/>
    E

    '''<remarks/>
    S
End Enum
