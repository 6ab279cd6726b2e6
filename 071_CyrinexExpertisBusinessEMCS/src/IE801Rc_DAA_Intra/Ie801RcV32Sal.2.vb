' Plain data classes that the XmlSerializer maps to and from elements of one XML schema namespace.
' Each class is a set of private fields exposed through pass-through properties, with no logic and
' no validation. The nesting of the message comes only from property types: a guarantee holds an
' array of guarantor traders, a dispatch record holds an array of import documents, and transport
' and document types hold language-tagged text objects. The serializer walks from an outer object
' down through these properties. No state is shared between instances; the only link between
' members is the Specified pattern, where a Boolean property decides whether its paired date is
' written at all.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace IE801Rc_DAA_Intra
    
    ''' <summary>
    ''' Groups a guarantor type code with any number of guarantor traders. The XmlType namespace
    ''' puts every child element of this type in the schema namespace, because element form defaults
    ''' to qualified. A mismatch between this namespace and incoming XML makes the serializer skip
    ''' those elements silently rather than fail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class MovementGuaranteeType
        
        ''' <summary>
        ''' Has no companion Specified flag, unlike the optional dates in EaadType, so nothing in
        ''' this class can suppress its element; its presence in the output depends only on its own
        ''' value and type.
        ''' </summary>
        Private guarantorTypeCodeField As GuarantorTypeCode
        
        ''' <summary>
        ''' Nothing here initialises the array, so it starts as Nothing, and a Nothing array makes
        ''' the serializer write no GuarantorTrader elements at all.
        ''' </summary>
        Private guarantorTraderField() As GuarantorTraderType
        
        Public Property GuarantorTypeCode() As GuarantorTypeCode
            Get
                Return Me.guarantorTypeCodeField
            End Get
            Set
                Me.guarantorTypeCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array flattens it: each item becomes its own GuarantorTrader element
        ''' directly under the guarantee, with no wrapping list element, so two traders give two
        ''' sibling elements. The getter returns the stored array itself, so a caller that edits
        ''' items in it changes this object's data too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("GuarantorTrader")>  _
        Public Property GuarantorTrader() As GuarantorTraderType()
            Get
                Return Me.guarantorTraderField
            End Get
            Set
                Me.guarantorTraderField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a transport mode code with optional free text. The code is written as a child element,
    ''' and the text is written as a nested element that carries its language as an attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class TransportModeType
        
        Private transportModeCodeField As String
        
        Private complementaryInformationField As LSDComplementaryInformationType
        
        ''' <summary>
        ''' Marked as xs:token, whose XML Schema value space has no leading, trailing or doubled
        ''' spaces and no tabs or line breaks. The setter does not trim or check anything, so a
        ''' caller must keep to that form if the output is validated against the schema.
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
        ''' When this reference is Nothing the serializer leaves the ComplementaryInformation
        ''' element out entirely, because the element is not declared nullable; no empty element or
        ''' nil marker is produced.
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
    
    ''' <summary>
    ''' Carries one piece of language-tagged text, so that two properties land on a single element.
    ''' For example, language "en" with Value "fragile" comes out as a ComplementaryInformation
    ''' element with a language attribute of en and the text fragile as its content. The element
    ''' name comes from the property in the parent class, not from this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDComplementaryInformationType
        
        Private languageField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' The property name is used as-is, so the attribute is the lowercase "language".
        ''' Attributes are unqualified by default, so it carries no namespace prefix even though the
        ''' type has one. A Nothing value omits the attribute.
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
        ''' XmlText makes this string the element's text content instead of a child element. A class
        ''' may hold only one such member. If the parent reference is set but both properties are
        ''' Nothing, an empty element is still written.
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
    ''' Header values for one record: a sequence number, a validation timestamp, a destination code,
    ''' a journey time and a transport arrangement, each written as a child element in the order the
    ''' properties are declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class HeaderEaadType
        
        ''' <summary>
        ''' The value is kept as text in token form, so leading zeros or letters in it survive a
        ''' round trip without being read as a number.
        ''' </summary>
        Private sequenceNumberField As String
        
        ''' <summary>
        ''' With no DataType given, this Date maps to xs:dateTime, so both date and time are
        ''' written. No Specified flag exists, so it is always emitted; if never set, it is written
        ''' as the minimum Date, 0001-01-01T00:00:00. The Kind of the value decides any suffix: Utc
        ''' gives Z, Local gives an offset, Unspecified gives none.
        ''' </summary>
        Private dateOfUpdateValidationField As Date
        
        Private destinationTypeCodeField As DestinationTypeCode
        
        ''' <summary>
        ''' Stored as plain text; nothing here parses or checks the journey time, so its format is
        ''' entirely the caller's responsibility.
        ''' </summary>
        Private journeyTimeField As String
        
        Private transportArrangementField As TransportArrangement
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SequenceNumber() As String
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property
        
        Public Property DateOfUpdateValidation() As Date
            Get
                Return Me.dateOfUpdateValidationField
            End Get
            Set
                Me.dateOfUpdateValidationField = value
            End Set
        End Property
        
        Public Property DestinationTypeCode() As DestinationTypeCode
            Get
                Return Me.destinationTypeCodeField
            End Get
            Set
                Me.destinationTypeCodeField = value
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
        
        Public Property TransportArrangement() As TransportArrangement
            Get
                Return Me.transportArrangementField
            End Get
            Set
                Me.transportArrangementField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a single import document number in its own type, so that it can repeat as several
    ''' ImportSad elements under EaadType, each with its own ImportSadNumber child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class ImportSadType
        
        Private importSadNumberField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ImportSadNumber() As String
            Get
                Return Me.importSadNumberField
            End Get
            Set
                Me.importSadNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Dispatch details for one record. Optional dates use the Specified pattern, import documents
    ''' are a flattened array, and every other member is a token string or a coded value written as
    ''' a child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class EaadType
        
        Private localReferenceNumberField As String
        
        Private invoiceNumberField As String
        
        ''' <summary>
        ''' Meaningful in the output only while invoiceDateFieldSpecified is True; otherwise the
        ''' value stays in memory but is never written.
        ''' </summary>
        Private invoiceDateField As Date
        
        ''' <summary>
        ''' The serializer pairs this flag with InvoiceDate through the naming rule of a member name
        ''' followed by "Specified". On writing, False suppresses the element; on reading, the
        ''' serializer sets it to True when the element is present.
        ''' </summary>
        Private invoiceDateFieldSpecified As Boolean
        
        Private originTypeCodeField As OriginTypeCode
        
        ''' <summary>
        ''' Unlike InvoiceDate and TimeOfDispatch, this date has no Specified flag, so it is always
        ''' written. An unset value goes out as 0001-01-01.
        ''' </summary>
        Private dateOfDispatchField As Date
        
        ''' <summary>
        ''' Only the time of day in this Date reaches the XML, because the property is mapped to
        ''' xs:time; whatever date part it holds is not written.
        ''' </summary>
        Private timeOfDispatchField As Date
        
        ''' <summary>
        ''' Same role as invoiceDateFieldSpecified, but for TimeOfDispatch: False keeps the time
        ''' element out of the output, and reading an XML that has the element sets it to True.
        ''' </summary>
        Private timeOfDispatchFieldSpecified As Boolean
        
        Private upstreamArcField As String
        
        Private importSadField() As ImportSadType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property LocalReferenceNumber() As String
            Get
                Return Me.localReferenceNumberField
            End Get
            Set
                Me.localReferenceNumberField = value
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
        ''' DataType "date" writes only the calendar date in year-month-day form and drops the time
        ''' of day. Two values that differ only in their hours therefore serialize identically.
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
        ''' XmlIgnore keeps the flag itself out of the XML. A caller that assigns InvoiceDate must
        ''' also set this to True, or the date is silently left out. Setting it True with no date
        ''' assigned writes 0001-01-01.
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
        
        Public Property OriginTypeCode() As OriginTypeCode
            Get
                Return Me.originTypeCodeField
            End Get
            Set
                Me.originTypeCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DateOfDispatch() As Date
            Get
                Return Me.dateOfDispatchField
            End Get
            Set
                Me.dateOfDispatchField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "time" maps the Date to xs:time, so the serializer writes hours, minutes,
        ''' seconds and any fractions, and ignores the day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property TimeOfDispatch() As Date
            Get
                Return Me.timeOfDispatchField
            End Get
            Set
                Me.timeOfDispatchField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True alongside TimeOfDispatch for the time to be written; the serializer
        ''' reads this flag before writing and sets it after reading.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TimeOfDispatchSpecified() As Boolean
            Get
                Return Me.timeOfDispatchFieldSpecified
            End Get
            Set
                Me.timeOfDispatchFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another token string, passed through untouched; an empty string still produces an empty
        ''' element, while Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property UpstreamArc() As String
            Get
                Return Me.upstreamArcField
            End Get
            Set
                Me.upstreamArcField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened in the same way as GuarantorTrader: each array item becomes one ImportSad
        ''' element in array order, and an array of Nothing or of length zero writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ImportSad")>  _
        Public Property ImportSad() As ImportSadType()
            Get
                Return Me.importSadField
            End Get
            Set
                Me.importSadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as LSDComplementaryInformationType, with a language attribute plus text content,
    ''' kept as its own class so it maps to its own schema type. There is no shared base class, so a
    ''' change to one does not carry over to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDReferenceOfDocumentType
        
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
    ''' Another language-tagged text holder with the same two members. Its element name,
    ''' DocumentDescription, is set by the owning property in DocumentCertificateType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class LSDDocumentDescriptionType
        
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
    ''' Describes one document by combining two independently optional language-tagged texts. Either
    ''' can be Nothing, in which case only the other element is written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class DocumentCertificateType
        
        ''' <summary>
        ''' Holds an object rather than a string so that the description text and its language
        ''' attribute travel together on one element.
        ''' </summary>
        Private documentDescriptionField As LSDDocumentDescriptionType
        
        Private referenceOfDocumentField As LSDReferenceOfDocumentType
        
        Public Property DocumentDescription() As LSDDocumentDescriptionType
            Get
                Return Me.documentDescriptionField
            End Get
            Set
                Me.documentDescriptionField = value
            End Set
        End Property
        
        Public Property ReferenceOfDocument() As LSDReferenceOfDocumentType
            Get
                Return Me.referenceOfDocumentField
            End Get
            Set
                Me.referenceOfDocumentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Details of one transport unit: three token strings followed by two nested objects. Each
    ''' nested object is written as its own element only when its reference is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class TransportDetailsType
        
        ''' <summary>
        ''' Kept as a string rather than a number, so codes keep their exact text through
        ''' serialization.
        ''' </summary>
        Private transportUnitCodeField As String
        
        Private identityOfTransportUnitsField As String
        
        Private commercialSealIdentificationField As String
        
        ''' <summary>
        ''' Reuses LSDComplementaryInformationType, so this element has the same attribute-plus-text
        ''' layout as the one under TransportModeType, but in its own place in the tree.
        ''' </summary>
        Private complementaryInformationField As LSDComplementaryInformationType
        
        Private sealInformationField As LSDSealInformationType
        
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
        
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set
                Me.complementaryInformationField = value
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
    
    ''' <summary>
    ''' Name and address block of a trader identified by a VAT number. The single language attribute
    ''' sits on the trader element itself and applies to the whole block, not to individual address
    ''' fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class FirstTransporterTraderType
        
        ''' <summary>
        ''' Written first among the child elements. This class itself does not check its format or
        ''' whether it is empty.
        ''' </summary>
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
        ''' Declared last in the class, but as an attribute it is written inside the trader's
        ''' opening tag, ahead of all child elements.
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
    ''' Same seven members and layout as FirstTransporterTraderType but a separate class with no
    ''' shared base. An edit to one address shape has to be repeated in the other by hand if both
    ''' are to stay alike.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class TransportArrangerTraderType
        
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
    ''' Single-string wrapper for an office reference number, written as a ReferenceNumber child
    ''' inside whatever element the parent property names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class CompetentAuthorityDispatchOfficeType
        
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
    ''' Same one-field shape as CompetentAuthorityDispatchOfficeType; the separate class keeps a
    ''' distinct schema type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class DeliveryPlaceCustomsOfficeType
        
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
    ''' Address block whose identifier is named Traderid. The serializer uses the property name
    ''' exactly as the element name, so renaming the property changes the XML element, and any XML
    ''' using a different spelling or case will not bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class DeliveryPlaceTraderType
        
        ''' <summary>
        ''' May be left Nothing, in which case no Traderid element is written and only the address
        ''' fields appear.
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
    ''' Holds two token strings and no language attribute, unlike the other trader types in this
    ''' file, because none of its values is free text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class ComplementConsigneeTraderType
        
        Private memberStateCodeField As String
        
        Private serialNumberOfCertificateOfExemptionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MemberStateCode() As String
            Get
                Return Me.memberStateCodeField
            End Get
            Set
                Me.memberStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property SerialNumberOfCertificateOfExemption() As String
            Get
                Return Me.serialNumberOfCertificateOfExemptionField
            End Get
            Set
                Me.serialNumberOfCertificateOfExemptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Single reference-number wrapper like the office types above; an instance with a Nothing
    ''' number still produces an empty parent element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class DispatchImportOfficeType
        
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
    ''' Address block keyed by a tax-warehouse reference rather than a VAT or excise number; the
    ''' other six members follow the same address layout as the other trader types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class PlaceOfDispatchTraderType
        
        ''' <summary>
        ''' First child element of the block; like every string here it is passed through without
        ''' checks.
        ''' </summary>
        Private referenceOfTaxWarehouseField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReferenceOfTaxWarehouse() As String
            Get
                Return Me.referenceOfTaxWarehouseField
            End Get
            Set
                Me.referenceOfTaxWarehouseField = value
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
    ''' Address block keyed by an excise number, with the same order of address elements and the
    ''' same language attribute as the other trader types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class ConsignorTraderType
        
        ''' <summary>
        ''' Token string; an empty value and Nothing differ in output, since the first writes an
        ''' empty element and the second writes none.
        ''' </summary>
        Private traderExciseNumberField As String
        
        Private traderNameField As String
        
        Private streetNameField As String
        
        Private streetNumberField As String
        
        Private postcodeField As String
        
        Private cityField As String
        
        Private languageField As String
        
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
    ''' Pairs a reference code with the timestamp at which it was validated; both are written as
    ''' child elements in this order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
    Public Class ExciseMovementEaadType
        
        Private aadReferenceCodeField As String
        
        ''' <summary>
        ''' Has no DataType, so it maps to xs:dateTime with both date and time. With no Specified
        ''' flag it is always written, as 0001-01-01T00:00:00 if left unset.
        ''' </summary>
        Private dateAndTimeOfValidationOfEaadField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AadReferenceCode() As String
            Get
                Return Me.aadReferenceCodeField
            End Get
            Set
                Me.aadReferenceCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading XML fills this from the text of the element, and the Kind of the result follows
        ''' any Z or offset present in that text.
        ''' </summary>
        Public Property DateAndTimeOfValidationOfEaad() As Date
            Get
                Return Me.dateAndTimeOfValidationOfEaadField
            End Get
            Set
                Me.dateAndTimeOfValidationOfEaadField = value
            End Set
        End Property
    End Class
End Namespace
