' Holds excise movement data as plain classes that XmlSerializer maps to and from XML in one fixed
' target namespace. The types cover a document header with invoice, dispatch and import data,
' trader and office records for the consignor, consignee, dispatch and delivery places and
' transporters, transport details, and certificate entries with language-tagged text. No class has
' logic of its own; each is a private field behind a public property, and the attributes alone
' decide whether a property becomes a child element, an XML attribute or text content. The
' serializer writes child elements in the order the properties are declared. A value-type member
' paired with a Specified flag is written only when that flag is True. The whole file compiles
' only when NET_ENABLED equals 0.
Option Compare Text

#Region "Version 3.2"
#If NET_ENABLED = 0 Then

Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Xml

Namespace IE815_DAA_Intra

    ''' <summary>
    ''' Complex type that represents an EAAD as used in the complex type
    ''' exciseMovementEAADType
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class EaadType

        ''' <summary>
        ''' The serializer reads and writes the public properties declared below, not these fields.
        ''' Binary serialization through SerializableAttribute does use the private fields, so
        ''' renaming a field changes any binary form already stored. The properties of EaadType are
        ''' written as elements in this order: LocalReferenceNumber, InvoiceNumber, InvoiceDate,
        ''' OriginTypeCode, DateOfDispatch, TimeOfDispatch, AutCesionInfAgri, UpstreamArc, then
        ''' ImportSad.
        ''' </summary>
        Private localReferenceNumberField As String

        Private invoiceNumberField As String

        ''' <summary>
        ''' Date is a value type and can never be Nothing, so only invoiceDateFieldSpecified tells
        ''' an unset invoice date apart from a real one.
        ''' </summary>
        Private invoiceDateField As Date

        ''' <summary>
        ''' Starts as False, so a new EaadType leaves out InvoiceDate until a caller raises this
        ''' flag. When the element is present on reading, the deserializer sets the flag to True.
        ''' </summary>
        Private invoiceDateFieldSpecified As Boolean

        ''' <summary>
        ''' This is an enum field with no Specified companion, so OriginTypeCode is always written.
        ''' If it was never assigned, it holds the enum's zero value.
        ''' </summary>
        Private originTypeCodeField As OriginTypeCode

        ''' <summary>
        ''' Has no Specified flag either, so DateOfDispatch is always written. If never assigned, it
        ''' carries Date.MinValue's date rather than being omitted.
        ''' </summary>
        Private dateOfDispatchField As Date

        ''' <summary>
        ''' Only the time-of-day part of this Date reaches the XML, because the property serializes
        ''' with the schema type time.
        ''' </summary>
        Private timeOfDispatchField As Date

        ''' <summary>
        ''' Paired with TimeOfDispatch in the same way invoiceDateFieldSpecified is paired with
        ''' InvoiceDate. It is False by default, so the dispatch time is omitted unless a caller
        ''' sets it.
        ''' </summary>
        Private timeOfDispatchFieldSpecified As Boolean

        Private autCesionInfAgriField As String

        Private upstreamArcField As String

        ''' <summary>
        ''' When this is Nothing, no ImportSad elements are written. An empty array also produces
        ''' none.
        ''' </summary>
        Private importSadField() As ImportSadType1

        ''' <summary>
        ''' The token data type only declares the schema type. Nothing in this class checks or trims
        ''' the string before it is stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property LocalReferenceNumber() As String
            Get
                Return Me.localReferenceNumberField
            End Get
            Set(ByVal value As String)
                ' Any string is accepted, including Nothing. A Nothing value makes XmlSerializer
                ' leave the LocalReferenceNumber element out, because the element is not marked
                ' nullable.
                Me.localReferenceNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set(ByVal value As String)
                ' Same contract as LocalReferenceNumber: the value is stored as given, and Nothing
                ' drops the InvoiceNumber element from the output.
                Me.invoiceNumberField = value
            End Set
        End Property

        '**** CAMBIADO 13/11/2012///
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property InvoiceDate() As Date
            Get
                ' With the date data type, only the calendar date is written; the time part of the
                ' stored value is discarded. The value appears in the XML only when
                ' InvoiceDateSpecified is True.
                Return Me.invoiceDateField
            End Get
            Set(ByVal value As Date)
                Me.invoiceDateField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it by the naming
        ''' pattern of the member name followed by Specified. Assigning InvoiceDate does not raise
        ''' this flag, so a caller who sets only the date gets output without it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property InvoiceDateSpecified() As Boolean
            Get
                Return Me.invoiceDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.invoiceDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' This property has no XmlElement attribute, so the element name is exactly
        ''' OriginTypeCode. The enum member name, not its number, is what appears as the element
        ''' text.
        ''' </summary>
        Public Property OriginTypeCode() As OriginTypeCode
            Get
                Return Me.originTypeCodeField
            End Get
            Set(ByVal value As OriginTypeCode)
                Me.originTypeCodeField = value
            End Set
        End Property

        '**** CAMBIADO 13/11/2012///
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property DateOfDispatch() As Date
            Get
                Return Me.dateOfDispatchField
            End Get
            Set(ByVal value As Date)
                ' The stored value may carry a time of day, but the date data type on this
                ' property writes only its date part.
                Me.dateOfDispatchField = value
            End Set
        End Property

        ''' <summary>
        ''' The time data type makes the serializer emit only the time of day. On reading, the time
        ''' is placed into a Date whose date part comes from the serializer, not from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
        Public Property TimeOfDispatch() As Date
            Get
                Return Me.timeOfDispatchField
            End Get
            Set(ByVal value As Date)
                Me.timeOfDispatchField = value
            End Set
        End Property

        ''' <summary>
        ''' When this is False, TimeOfDispatch is skipped even if a time was assigned. For example,
        ''' setting only TimeOfDispatch to a value of 14:30 writes no dispatch time at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TimeOfDispatchSpecified() As Boolean
            Get
                Return Me.timeOfDispatchFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.timeOfDispatchFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike its neighbours, this property has no DataType, so it maps to the plain schema
        ''' string type under the element name AutCesionInfAgri.
        ''' </summary>
        Public Property AutCesionInfAgri() As String
            Get
                Return Me.autCesionInfAgriField
            End Get
            Set(ByVal value As String)
                Me.autCesionInfAgriField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property UpstreamArc() As String
            Get
                Return Me.upstreamArcField
            End Get
            Set(ByVal value As String)
                ' Stored as given, with no format check. Nothing omits the UpstreamArc element.
                Me.upstreamArcField = value
            End Set
        End Property

        ''' <summary>
        ''' Naming the element on an array property produces a flat list: each item becomes its own
        ''' sibling ImportSad element directly inside the parent, with no wrapping container. For
        ''' example, a two-item array writes two consecutive ImportSad elements, and reading them
        ''' back yields a two-item array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ImportSad")> _
        Public Property ImportSad() As ImportSadType1()
            Get
                Return Me.importSadField
            End Get
            Set(ByVal value As ImportSadType1())
                ' The caller's array is kept as the same array instance, so changes the caller
                ' later makes to its items show up in the next serialization.
                Me.importSadField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDReferenceOfDocumentType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class LSDReferenceOfDocumentType1

        ''' <summary>
        ''' The TypeName in the attribute gives the schema type name without the class's trailing 1.
        ''' Renaming this class therefore does not change the XML type name.
        ''' </summary>
        Private languageField As String

        Private valueField As String

        ''' <summary>
        ''' Becomes an XML attribute named exactly language, taken from the property name with its
        ''' lowercase first letter. When it is Nothing, the attribute is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(ByVal value As String)
                Me.languageField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText turns Value into the element's text content rather than a child element. For
        ''' example, language "es" with Value "ABC" serializes as a single element carrying
        ''' language="es" whose content is ABC. The element's own name comes from the property that
        ''' references this class, such as DocumentCertificateType1.ReferenceOfDocument.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDDocumentDescriptionType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class LSDDocumentDescriptionType1

        ''' <summary>
        ''' Same shape and mapping as LSDReferenceOfDocumentType1, but a separate class bound to a
        ''' different schema type, so a change to one is not carried over to the other.
        ''' </summary>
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

        ''' <summary>
        ''' Text content of the DocumentDescription element, alongside the language attribute held
        ''' above.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DocumentCertificateType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class DocumentCertificateType1

        ''' <summary>
        ''' Both child references are Nothing by default, in which case their elements are omitted.
        ''' Reference types need no Specified flags for this.
        ''' </summary>
        Private documentDescriptionField As LSDDocumentDescriptionType1

        Private referenceOfDocumentField As LSDReferenceOfDocumentType1

        ''' <summary>
        ''' With no XmlElement attribute, the child element is named DocumentDescription and is
        ''' written before ReferenceOfDocument, following declaration order.
        ''' </summary>
        Public Property DocumentDescription() As LSDDocumentDescriptionType1
            Get
                Return Me.documentDescriptionField
            End Get
            Set(ByVal value As LSDDocumentDescriptionType1)
                Me.documentDescriptionField = value
            End Set
        End Property

        Public Property ReferenceOfDocument() As LSDReferenceOfDocumentType1
            Get
                Return Me.referenceOfDocumentField
            End Get
            Set(ByVal value As LSDReferenceOfDocumentType1)
                Me.referenceOfDocumentField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="TransportDetailsType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class TransportDetailsType1

        ''' <summary>
        ''' Element order is TransportUnitCode, IdentityOfTransportUnits,
        ''' CommercialSealIdentification, then the two nested elements. Reordering these properties
        ''' reorders the XML.
        ''' </summary>
        Private transportUnitCodeField As String

        Private identityOfTransportUnitsField As String

        Private commercialSealIdentificationField As String

        Private complementaryInformationField As LSDComplementaryInformationType1

        Private sealInformationField As LSDSealInformationType1

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TransportUnitCode() As String
            Get
                Return Me.transportUnitCodeField
            End Get
            Set(ByVal value As String)
                Me.transportUnitCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property IdentityOfTransportUnits() As String
            Get
                Return Me.identityOfTransportUnitsField
            End Get
            Set(ByVal value As String)
                Me.identityOfTransportUnitsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CommercialSealIdentification() As String
            Get
                Return Me.commercialSealIdentificationField
            End Get
            Set(ByVal value As String)
                Me.commercialSealIdentificationField = value
            End Set
        End Property

        ''' <summary>
        ''' The nested object is written as a ComplementaryInformation child element when it is not
        ''' Nothing, and left out when it is Nothing.
        ''' </summary>
        Public Property ComplementaryInformation() As LSDComplementaryInformationType1
            Get
                Return Me.complementaryInformationField
            End Get
            Set(ByVal value As LSDComplementaryInformationType1)
                Me.complementaryInformationField = value
            End Set
        End Property

        ''' <summary>
        ''' Written last inside the transport details element, and only when a SealInformation
        ''' object is assigned.
        ''' </summary>
        Public Property SealInformation() As LSDSealInformationType1
            Get
                Return Me.sealInformationField
            End Get
            Set(ByVal value As LSDSealInformationType1)
                Me.sealInformationField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="FirstTransporterTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class FirstTransporterTraderType1

        ''' <summary>
        ''' The trader record puts six token child elements first, in declaration order, and then
        ''' the language attribute. Because language is an attribute, its position in the
        ''' declarations does not affect the element order.
        ''' </summary>
        Private vatNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set(ByVal value As String)
                ' Stored unchecked; a Nothing VatNumber simply drops the element.
                Me.vatNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute places language on the trader element itself. Its lowercase name is written
        ''' as it stands, and since XML names are case-sensitive, a reader expecting Language would
        ''' not match.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="TransportArrangerTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class TransportArrangerTraderType1

        ''' <summary>
        ''' Field for field identical to FirstTransporterTraderType1, but mapped to the
        ''' TransportArrangerTraderType schema type. The two classes are not interchangeable to the
        ''' serializer.
        ''' </summary>
        Private vatNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set(ByVal value As String)
                Me.vatNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute of the transport arranger element, and omitted when Nothing.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="CompetentAuthorityDispatchOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class CompetentAuthorityDispatchOfficeType1

        ''' <summary>
        ''' A single-element wrapper: the office appears as one element whose only child is
        ''' ReferenceNumber.
        ''' </summary>
        Private referenceNumberField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set(ByVal value As String)
                Me.referenceNumberField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeliveryPlaceCustomsOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class DeliveryPlaceCustomsOfficeType1

        ''' <summary>
        ''' Same one-element shape as CompetentAuthorityDispatchOfficeType1, kept as a separate
        ''' class because it binds to the DeliveryPlaceCustomsOfficeType schema type.
        ''' </summary>
        Private referenceNumberField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set(ByVal value As String)
                Me.referenceNumberField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DeliveryPlaceTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class DeliveryPlaceTraderType1

        ''' <summary>
        ''' Identifies the trader through a Traderid element rather than a VatNumber or excise
        ''' number. The element name is case-sensitive and is spelled Traderid exactly as the
        ''' property name.
        ''' </summary>
        Private traderidField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set(ByVal value As String)
                Me.traderidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Attribute on the delivery place trader element. It is omitted when Nothing, regardless
        ''' of whether the address elements are set.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ComplementConsigneeTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class ComplementConsigneeTraderType1

        ''' <summary>
        ''' Holds two token elements, MemberStateCode followed by
        ''' SerialNumberOfCertificateOfExemption. Either one is omitted when Nothing.
        ''' </summary>
        Private memberStateCodeField As String

        Private serialNumberOfCertificateOfExemptionField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MemberStateCode() As String
            Get
                Return Me.memberStateCodeField
            End Get
            Set(ByVal value As String)
                Me.memberStateCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property SerialNumberOfCertificateOfExemption() As String
            Get
                Return Me.serialNumberOfCertificateOfExemptionField
            End Get
            Set(ByVal value As String)
                ' No length or format check is done here; whatever string is assigned is written
                ' as the element text.
                Me.serialNumberOfCertificateOfExemptionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="DispatchImportOfficeType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class DispatchImportOfficeType1

        ''' <summary>
        ''' A third one-element office wrapper, mapped to the DispatchImportOfficeType schema type.
        ''' </summary>
        Private referenceNumberField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set(ByVal value As String)
                Me.referenceNumberField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="PlaceOfDispatchTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class PlaceOfDispatchTraderType1

        ''' <summary>
        ''' The dispatch place is keyed by ReferenceOfTaxWarehouse, which is written as the first
        ''' child element, followed by the name and address elements.
        ''' </summary>
        Private referenceOfTaxWarehouseField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ReferenceOfTaxWarehouse() As String
            Get
                Return Me.referenceOfTaxWarehouseField
            End Get
            Set(ByVal value As String)
                Me.referenceOfTaxWarehouseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' The language attribute for the dispatch place element; Nothing omits it.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConsignorTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class ConsignorTraderType1

        ''' <summary>
        ''' The consignor is keyed by TraderExciseNumber, written first, followed by the same five
        ''' name and address elements the other trader classes use.
        ''' </summary>
        Private traderExciseNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderExciseNumber() As String
            Get
                Return Me.traderExciseNumberField
            End Get
            Set(ByVal value As String)
                Me.traderExciseNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Attribute on the consignor element, omitted when Nothing.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class ExciseMovementEaadType

        ''' <summary>
        ''' This class sets no TypeName, so the schema type name is the class name itself, as it is
        ''' for EaadType. Renaming either class changes its XML type name, unlike the classes
        ''' suffixed with 1.
        ''' </summary>
        Private aadReferenceCodeField As String

        ''' <summary>
        ''' Has no DataType and no Specified flag, so it is always written as a full schema dateTime
        ''' with date, time and any offset implied by the value's Kind. If never assigned,
        ''' Date.MinValue is written.
        ''' </summary>
        Private dateAndTimeOfValidationOfEaadField As Date

        Private certificadoElectronicoField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set(ByVal value As String)
                Me.aadReferenceCodeField = value
            End Set
        End Property

        Public Property DateAndTimeOfValidationOfEaad() As Date
            Get
                Return Me.dateAndTimeOfValidationOfEaadField
            End Get
            Set(ByVal value As Date)
                Me.dateAndTimeOfValidationOfEaadField = value
            End Set
        End Property

        ''' <summary>
        ''' Token element written after the validation timestamp, following declaration order; it is
        ''' omitted when Nothing.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="ConsigneeTraderType", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd")> _
    Partial Public Class ConsigneeTraderType1

        ''' <summary>
        ''' Same layout as the other trader records, with one extra element: EoriNumber, written
        ''' after City. The full element order is Traderid, TraderName, StreetName, StreetNumber,
        ''' Postcode, City, EoriNumber.
        ''' </summary>
        Private traderidField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private postcodeField As String

        Private cityField As String

        Private eoriNumberField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Traderid() As String
            Get
                Return Me.traderidField
            End Get
            Set(ByVal value As String)
                Me.traderidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(ByVal value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(ByVal value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(ByVal value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(ByVal value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(ByVal value As String)
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Inserting a new property before this one would move it, and every element after it, in
        ''' the output. That matters wherever the schema fixes the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property EoriNumber() As String
            Get
                Return Me.eoriNumberField
            End Get
            Set(ByVal value As String)
                Me.eoriNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Attribute of the consignee element; its placement after EoriNumber in the declarations
        ''' has no effect on element order.
        ''' </summary>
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
End Namespace


#End If
#End Region
