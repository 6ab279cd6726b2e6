' Maps the IE871 explanation-on-shortage message, in the schema namespace named on each type, to
' objects that XmlSerializer reads and writes. Data nests top-down: IE871Type1 holds a header, a
' Test attribute and a BodyType1, which wraps one ExplanationOnReasonForShortageType1 that groups
' the remaining parts of the message. Every class here is only private fields behind get/set
' properties with no checks, so no call order matters and values are kept exactly as assigned.
' Optional value-type elements come with a paired XmlIgnore Specified flag that decides whether
' the element is written at all. KeyValueType belongs to the XML Signature namespace instead and
' holds one RSA, DSA or arbitrary key element plus loose text.
Option Compare Text
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.Serialization


Namespace IE871_PE_Intra


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="IE871Type", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class IE871Type1

    ''' <summary>
    ''' Written as the Header child of the root; when left as Nothing the element is omitted from
    ''' the output rather than written empty, and reading a message without it leaves this Nothing.
    ''' </summary>
    Private headerField As HeaderType

    ''' <summary>
    ''' The CLR class is BodyType1, but the XML type name used for the schema is BodyType, as set in
    ''' that class's XmlTypeAttribute, so renaming the class does not change the XML.
    ''' </summary>
    Private bodyField As BodyType1

    ''' <summary>
    ''' Mapped to an attribute on the root element, not a child element; when Nothing the attribute
    ''' is left out entirely.
    ''' </summary>
    Private testField As String

    '''<remarks/>
    Public Property Header() As HeaderType
        Get
            Return Me.headerField
        End Get
        Set(ByVal value As HeaderType)
            Me.headerField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Body() As BodyType1
        Get
            Return Me.bodyField
        End Get
        Set(ByVal value As BodyType1)
            Me.bodyField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Test() As String
        Get
            Return Me.testField
        End Get
        Set(ByVal value As String)
            Me.testField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class BodyType1

    ''' <summary>
    ''' Only child of the body; its element name comes from the property name because no
    ''' XmlElementAttribute overrides it, so renaming the property renames the element.
    ''' </summary>
    Private explanationOnReasonForShortageField As ExplanationOnReasonForShortageType1

    '''<remarks/>
    Public Property ExplanationOnReasonForShortage() As ExplanationOnReasonForShortageType1
        Get
            Return Me.explanationOnReasonForShortageField
        End Get
        Set(ByVal value As ExplanationOnReasonForShortageType1)
            Me.explanationOnReasonForShortageField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ExplanationOnReasonForShortageType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class ExplanationOnReasonForShortageType1

    ''' <summary>
    ''' XmlSerializer writes these children in the order the properties are declared below, so
    ''' reordering the properties changes the element order in the output, which a sequence in the
    ''' schema may reject.
    ''' </summary>
    Private attributesField As AttributesType1

    Private consigneeTraderField As ConsigneeTraderType1

    Private exciseMovementEadField As ExciseMovementEadType1

    Private consignorTraderField As ConsignorTraderType1

    Private analysisField As AnalysisType1

    ''' <summary>
    ''' Each array entry becomes a separate BodyAnalysis element placed directly under this element
    ''' with no wrapping container; Nothing or an empty array writes no BodyAnalysis elements, and
    ''' reading builds a new array from the repeated elements found.
    ''' </summary>
    Private bodyAnalysisField() As BodyAnalysisType1

    ''' <summary>
    ''' Last child in output order; like the other reference-typed children it is omitted when
    ''' Nothing.
    ''' </summary>
    Private dispatchImportOfficeField As DispatchImportOfficeType1

    '''<remarks/>
    Public Property Attributes() As AttributesType1
        Get
            Return Me.attributesField
        End Get
        Set(ByVal value As AttributesType1)
            Me.attributesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ConsigneeTrader() As ConsigneeTraderType1
        Get
            Return Me.consigneeTraderField
        End Get
        Set(ByVal value As ConsigneeTraderType1)
            Me.consigneeTraderField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ExciseMovementEad() As ExciseMovementEadType1
        Get
            Return Me.exciseMovementEadField
        End Get
        Set(ByVal value As ExciseMovementEadType1)
            Me.exciseMovementEadField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ConsignorTrader() As ConsignorTraderType1
        Get
            Return Me.consignorTraderField
        End Get
        Set(ByVal value As ConsignorTraderType1)
            Me.consignorTraderField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Analysis() As AnalysisType1
        Get
            Return Me.analysisField
        End Get
        Set(ByVal value As AnalysisType1)
            Me.analysisField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("BodyAnalysis")> _
    Public Property BodyAnalysis() As BodyAnalysisType1()
        Get
            Return Me.bodyAnalysisField
        End Get
        Set(ByVal value As BodyAnalysisType1())
            Me.bodyAnalysisField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DispatchImportOffice() As DispatchImportOfficeType1
        Get
            Return Me.dispatchImportOfficeField
        End Get
        Set(ByVal value As DispatchImportOfficeType1)
            Me.dispatchImportOfficeField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="AttributesType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class AttributesType1

    Private submitterTypeField As SubmitterType

    ''' <summary>
    ''' No DataType is given, so this is written as a full xs:dateTime including time of day, but
    ''' only when the matching Specified flag is True.
    ''' </summary>
    Private dateAndTimeOfValidationOfExplanationOnShortageField As Date

    ''' <summary>
    ''' Must be set to True together with the date for the element to be written; for example,
    ''' assigning a date but leaving this False drops the element silently. When reading, the
    ''' serializer sets it True only if the element was present, so False means the date holds its
    ''' default and not real data.
    ''' </summary>
    Private dateAndTimeOfValidationOfExplanationOnShortageFieldSpecified As Boolean

    ''' <summary>
    ''' Mapped to xs:token and written after the validation date; the string is stored as given and
    ''' omitted from output when Nothing.
    ''' </summary>
    Private certificadoElectronicoField As String

    '''<remarks/>
    Public Property SubmitterType() As SubmitterType
        Get
            Return Me.submitterTypeField
        End Get
        Set(ByVal value As SubmitterType)
            Me.submitterTypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DateAndTimeOfValidationOfExplanationOnShortage() As Date
        Get
            Return Me.dateAndTimeOfValidationOfExplanationOnShortageField
        End Get
        Set(ByVal value As Date)
            Me.dateAndTimeOfValidationOfExplanationOnShortageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DateAndTimeOfValidationOfExplanationOnShortageSpecified() As Boolean
        Get
            Return Me.dateAndTimeOfValidationOfExplanationOnShortageFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dateAndTimeOfValidationOfExplanationOnShortageFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property CertificadoElectronico() As String
        Get
            Return Me.certificadoElectronicoField
        End Get
        Set(ByVal value As String)
            Me.certificadoElectronicoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConsigneeTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class ConsigneeTraderType1

    ''' <summary>
    ''' All consignee values are strings mapped to xs:token elements and written in declaration
    ''' order; any left as Nothing is omitted, so which of them are required is not enforced here.
    ''' </summary>
    Private traderidField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private postcodeField As String

    Private cityField As String

    Private eoriNumberField As String

    ''' <summary>
    ''' Unlike the fields above, this is written as an attribute of the ConsigneeTrader element, for
    ''' example language="es", and is omitted when Nothing.
    ''' </summary>
    Private languageField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property Traderid() As String
        Get
            Return Me.traderidField
        End Get
        Set(ByVal value As String)
            Me.traderidField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set(ByVal value As String)
            Me.traderNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set(ByVal value As String)
            Me.streetNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set(ByVal value As String)
            Me.streetNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set(ByVal value As String)
            Me.postcodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property EoriNumber() As String
        Get
            Return Me.eoriNumberField
        End Get
        Set(ByVal value As String)
            Me.eoriNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConsignorTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class ConsignorTraderType1

    ''' <summary>
    ''' Same shape as the consignee class except the trader is identified by TraderExciseNumber and
    ''' there is no EORI field; the two classes share no base type, so a change to one is not
    ''' reflected in the other.
    ''' </summary>
    Private traderExciseNumberField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private postcodeField As String

    Private cityField As String

    Private languageField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TraderExciseNumber() As String
        Get
            Return Me.traderExciseNumberField
        End Get
        Set(ByVal value As String)
            Me.traderExciseNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set(ByVal value As String)
            Me.traderNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set(ByVal value As String)
            Me.streetNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set(ByVal value As String)
            Me.streetNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set(ByVal value As String)
            Me.postcodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyAnalysisType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class BodyAnalysisType1

    ''' <summary>
    ''' Each instance becomes one BodyAnalysis element in the parent's array; both identifying
    ''' values are token strings with no format check here.
    ''' </summary>
    Private exciseProductCodeField As String

    Private bodyRecordUniqueReferenceField As String

    ''' <summary>
    ''' Per-entry explanation whose language travels as an attribute and whose text is the element
    ''' content, as laid out in LSDExplanationType1.
    ''' </summary>
    Private explanationField As LSDExplanationType1

    ''' <summary>
    ''' XmlSerializer writes a Decimal in invariant-culture form, for example 12.5 regardless of the
    ''' thread culture, and only when ActualQuantitySpecified is True.
    ''' </summary>
    Private actualQuantityField As Decimal

    ''' <summary>
    ''' Pairs with ActualQuantity: leaving it False drops the element even if a quantity was
    ''' assigned, so a quantity of 0 and no quantity at all differ only by this flag.
    ''' </summary>
    Private actualQuantityFieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property ExciseProductCode() As String
        Get
            Return Me.exciseProductCodeField
        End Get
        Set(ByVal value As String)
            Me.exciseProductCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property BodyRecordUniqueReference() As String
        Get
            Return Me.bodyRecordUniqueReferenceField
        End Get
        Set(ByVal value As String)
            Me.bodyRecordUniqueReferenceField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Explanation() As LSDExplanationType1
        Get
            Return Me.explanationField
        End Get
        Set(ByVal value As LSDExplanationType1)
            Me.explanationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ActualQuantity() As Decimal
        Get
            Return Me.actualQuantityField
        End Get
        Set(ByVal value As Decimal)
            Me.actualQuantityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ActualQuantitySpecified() As Boolean
        Get
            Return Me.actualQuantityFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.actualQuantityFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDExplanationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class LSDExplanationType1

    ''' <summary>
    ''' Written as the language attribute of whichever element the parent property maps this type
    ''' to.
    ''' </summary>
    Private languageField As String

    ''' <summary>
    ''' Because the property carries XmlTextAttribute, this string becomes the element's text
    ''' content rather than a child element, so an instance writes as, for example, &lt;Explanation
    ''' language="es"&gt;some text&lt;/Explanation&gt;.
    ''' </summary>
    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="AnalysisType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class AnalysisType1

    ''' <summary>
    ''' Written with DataType date, so only the yyyy-MM-dd part is output and any time of day is
    ''' dropped on the round trip; there is no Specified flag, so the element is always written, and
    ''' an unset value comes out as 0001-01-01.
    ''' </summary>
    Private dateOfAnalysisField As Date

    ''' <summary>
    ''' Explanation for the analysis as a whole, as opposed to the per-entry explanations in
    ''' BodyAnalysis; same attribute-plus-text shape.
    ''' </summary>
    Private globalExplanationField As LSDGlobalExplanationType1

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property DateOfAnalysis() As Date
        Get
            Return Me.dateOfAnalysisField
        End Get
        Set(ByVal value As Date)
            Me.dateOfAnalysisField = value
        End Set
    End Property

    '''<remarks/>
    Public Property GlobalExplanation() As LSDGlobalExplanationType1
        Get
            Return Me.globalExplanationField
        End Get
        Set(ByVal value As LSDGlobalExplanationType1)
            Me.globalExplanationField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDGlobalExplanationType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class LSDGlobalExplanationType1

    ''' <summary>
    ''' Same layout as LSDExplanationType1 but mapped to the separate XML type
    ''' LSDGlobalExplanationType, so the two classes cannot be assigned in place of each other.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ExciseMovementEadType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" & _
        "dit/adu/adi1/emcssw/Ie871V32Sal.xsd")> _
Partial Public Class ExciseMovementEadType1

    ''' <summary>
    ''' Kept as a token string; no length or pattern check is done by this class.
    ''' </summary>
    Private aadReferenceCodeField As String

    ''' <summary>
    ''' Held as a string rather than a number, so leading zeros and any non-digit text survive a
    ''' read and write unchanged.
    ''' </summary>
    Private sequenceNumberField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property AadReferenceCode() As String
        Get
            Return Me.aadReferenceCodeField
        End Get
        Set(ByVal value As String)
            Me.aadReferenceCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property SequenceNumber() As String
        Get
            Return Me.sequenceNumberField
        End Get
        Set(ByVal value As String)
            Me.sequenceNumberField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")> _
Partial Public Class KeyValueType

    ''' <summary>
    ''' Holds one child: an RSAKeyValueType for an RSAKeyValue element, a DSAKeyValueType for a
    ''' DSAKeyValue element, or the raw element captured through XmlAnyElement for anything else; on
    ''' writing, the runtime type of the stored object selects the element name, so callers must
    ''' store one of those types or an XmlElement.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' Collects the text nodes found around the key element; each text run read becomes one array
    ''' entry, and on writing the entries are output as text content of KeyValue.
    ''' </summary>
    Private textField() As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)), _
     System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType)), _
     System.Xml.Serialization.XmlAnyElementAttribute()> _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Text() As String()
        Get
            Return Me.textField
        End Get
        Set(ByVal value As String())
            Me.textField = value
        End Set
    End Property
End Class

End Namespace
