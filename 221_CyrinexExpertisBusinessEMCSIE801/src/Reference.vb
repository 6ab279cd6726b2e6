' Holds a plain object model for one XML message layout, for use with XmlSerializer: each class
' maps its properties onto child elements, attributes or text in one schema namespace, and nests
' the others to form the tree. BodyEaadType is the richest node, gathering product codes,
' measurements, language-tagged descriptions, a list of PackageType entries and one
' WineProductType. EaadType, HeaderEaadType, MovementGuaranteeType, TransportModeType,
' TransportDetailsType and DocumentCertificateType carry the other groups of data. Each LSD class
' has the same shape: a language attribute plus a text value. The classes hold no logic or checks,
' so every mapping rule comes from the attributes, and value-type members that may be absent are
' paired with a Specified flag that the serializer reads before writing and sets when reading.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Every class here carries the same attribute set: Serializable allows runtime serialization,
''' DebuggerStepThrough makes the debugger skip the one-line accessors, DesignerCategory("code")
''' opens the class in the code view, and XmlType puts the type in the schema namespace so its
''' elements are qualified by it. WineProductType holds the wine details of one body item, and
''' BodyEaadType.WineProduct holds at most one of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class WineProductType

    ''' <summary>
    ''' No Specified flag goes with this member, so nothing in this class decides whether it is
    ''' written; that is left to the serializer's normal handling of its type.
    ''' </summary>
    Private wineProductCategoryField As CategoryOfWineProduct

    ''' <summary>
    ''' Kept as a string, so a code with leading zeros or letters goes out exactly as stored.
    ''' </summary>
    Private wineGrowingZoneCodeField As String

    Private thirdCountryOfOriginField As String

    Private otherInformationField As LSDOtherInformationType

    ''' <summary>
    ''' Maps to repeated WineOperation elements placed straight inside WineProduct, with no wrapper
    ''' element; a null array writes none, and on reading the array has one entry for each element
    ''' found.
    ''' </summary>
    Private wineOperationField() As WineOperationType

    Public Property WineProductCategory() As CategoryOfWineProduct
        Get
            Return Me.wineProductCategoryField
        End Get
        Set
            Me.wineProductCategoryField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType token maps the string to the schema's token type; the property itself does no
    ''' trimming or checking.
    ''' </summary>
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

    ''' <summary>
    ''' Null leaves the OtherInformation element out of the output.
    ''' </summary>
    Public Property OtherInformation() As LSDOtherInformationType
        Get
            Return Me.otherInformationField
        End Get
        Set
            Me.otherInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' The explicit element name keeps each array entry named WineOperation, whatever name the
    ''' array type has.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("WineOperation")>  _
    Public Property WineOperation() As WineOperationType()
        Get
            Return Me.wineOperationField
        End Get
        Set
            ' Stores the caller's array reference, not a copy, so later changes to that array show
            ' up in what is serialized.
            Me.wineOperationField = value
        End Set
    End Property
End Class

''' <summary>
''' One packaging line of a body item; BodyEaadType.Package holds any number of these as repeated
''' Package elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class PackageType

    Private kindOfPackagesField As String

    ''' <summary>
    ''' Kept as a string rather than a number, so no numeric formatting applies: "012" is written as
    ''' "012", not "12".
    ''' </summary>
    Private numberOfPackagesField As String

    ''' <summary>
    ''' Plain token text, unlike SealInformation below, which also carries a language tag.
    ''' </summary>
    Private commercialSealIdentificationField As String

    ''' <summary>
    ''' Null leaves out the whole SealInformation element, language attribute included.
    ''' </summary>
    Private sealInformationField As LSDSealInformationType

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

''' <summary>
''' Language-tagged text: one element whose language attribute comes from the language property and
''' whose text content comes from Value. As PackageType.SealInformation with language "es" and Value
''' "A1", it is written as a SealInformation element with language="es" and text A1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDSealInformationType

    Private languageField As String

    Private valueField As String

    ''' <summary>
    ''' XmlAttributeAttribute writes this as an attribute of the element, not as a child; when it is
    ''' null the attribute is left out.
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
    ''' XmlTextAttribute makes Value the element's text content. XmlSerializer allows only one such
    ''' member per class, so the language tag has to stay an attribute.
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
''' Same language-attribute-plus-text shape as LSDSealInformationType; used for
''' BodyEaadType.BrandNameOfProducts.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDBrandNameOfProductsType

    Private languageField As String

    Private valueField As String

    ''' <summary>
    ''' Lower-case name kept as it stands, because the attribute name is taken from it and the
    ''' document must use that spelling.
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
''' Same language-attribute-plus-text shape; used for BodyEaadType.CommercialDescription.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDCommercialDescriptionType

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
''' Same language-attribute-plus-text shape; used for BodyEaadType.DesignationOfOrigin.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDDesignationOfOriginType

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
''' Same language-attribute-plus-text shape; used for BodyEaadType.FiscalMark.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDFiscalMarkType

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
''' One product line of the message. It combines codes and measurements with nested language-tagged
''' nodes, zero or more packages and optional wine details. No element Order is given, so the
''' element sequence follows the order in which the serializer reflects the members. In practice
''' that is declaration order, so moving properties around can break schema sequence checks.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class BodyEaadType

    ''' <summary>
    ''' A token string, so it is written exactly as assigned and is not renumbered or checked for
    ''' uniqueness.
    ''' </summary>
    Private bodyRecordUniqueReferenceField As String

    Private exciseProductCodeField As String

    Private cnCodeField As String

    ''' <summary>
    ''' Quantity, GrossWeight and NetWeight have no Specified flag, so they are always written, and
    ''' one never assigned goes out as 0.
    ''' </summary>
    Private quantityField As Decimal

    Private grossWeightField As Decimal

    Private netWeightField As Decimal

    ''' <summary>
    ''' AlcoholicStrength is optional. It is written only when AlcoholicStrengthSpecified is True,
    ''' so assigning 12.5 without setting the flag writes nothing. After reading, the flag is True
    ''' exactly when the element was present.
    ''' </summary>
    Private alcoholicStrengthField As Decimal

    Private alcoholicStrengthFieldSpecified As Boolean

    ''' <summary>
    ''' Same optional pattern: DegreePlato is written only when DegreePlatoSpecified is True.
    ''' </summary>
    Private degreePlatoField As Decimal

    Private degreePlatoFieldSpecified As Boolean

    Private fiscalMarkField As LSDFiscalMarkType

    ''' <summary>
    ''' Same optional pattern: FiscalMarkUsedFlag is written only when FiscalMarkUsedFlagSpecified
    ''' is True, whatever value the field holds.
    ''' </summary>
    Private fiscalMarkUsedFlagField As Flag

    Private fiscalMarkUsedFlagFieldSpecified As Boolean

    Private designationOfOriginField As LSDDesignationOfOriginType

    Private sizeOfProducerField As String

    ''' <summary>
    ''' Same optional pattern: Density is written only when DensitySpecified is True.
    ''' </summary>
    Private densityField As Decimal

    Private densityFieldSpecified As Boolean

    Private commercialDescriptionField As LSDCommercialDescriptionType

    Private brandNameOfProductsField As LSDBrandNameOfProductsType

    ''' <summary>
    ''' Maps to repeated Package elements directly inside the body element; a null array writes
    ''' none.
    ''' </summary>
    Private packageField() As PackageType

    ''' <summary>
    ''' Null leaves out the WineProduct element and everything under it.
    ''' </summary>
    Private wineProductField As WineProductType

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

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer still pairs it with
    ''' AlcoholicStrength through the name-plus-Specified convention, so renaming either member
    ''' breaks the pairing.
    ''' </summary>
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

    ''' <summary>
    ''' Paired with DegreePlato by name, like the other Specified flags.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DegreePlatoSpecified() As Boolean
        Get
            Return Me.degreePlatoFieldSpecified
        End Get
        Set
            Me.degreePlatoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Null leaves out the FiscalMark element; its presence is not tied to FiscalMarkUsedFlag by
    ''' anything in this class.
    ''' </summary>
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

    ''' <summary>
    ''' Gates FiscalMarkUsedFlag by name; leaving it False after assigning the flag value drops the
    ''' element.
    ''' </summary>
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

    ''' <summary>
    ''' Gates Density by name; a Density of 0 with this flag True is still written as 0.
    ''' </summary>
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

    ''' <summary>
    ''' The brackets let Package be used as a member name, and the XmlElementAttribute fixes each
    ''' array entry's element name as Package.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Package")>  _
    Public Property [Package]() As PackageType()
        Get
            Return Me.packageField
        End Get
        Set
            ' Keeps the caller's array reference, so entries changed after assignment are what get
            ' serialized.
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
''' One trader acting as guarantor; MovementGuaranteeType lists any number of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class GuarantorTraderType

    ''' <summary>
    ''' Every text member of this class is a token string with no Specified flag, so a null one is
    ''' left out, and an empty string is written as an empty element.
    ''' </summary>
    Private traderExciseNumberField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private cityField As String

    Private postcodeField As String

    Private vatNumberField As String

    ''' <summary>
    ''' Unlike the LSD classes, language here sits as an attribute of the GuarantorTrader element
    ''' next to its child elements, not as a tag on one text node.
    ''' </summary>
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
    ''' Written as an attribute of each GuarantorTrader element; null leaves the attribute out.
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
''' Guarantee data for the movement: a type code plus the traders acting as guarantor.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class MovementGuaranteeType

    ''' <summary>
    ''' No Specified flag goes with this member, so nothing in this class decides whether it is
    ''' written.
    ''' </summary>
    Private guarantorTypeCodeField As GuarantorTypeCode

    ''' <summary>
    ''' Maps to repeated GuarantorTrader elements with no wrapper; a null array writes no traders.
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
''' Transport mode of the movement: a mode code plus optional language-tagged extra text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class TransportModeType

    Private transportModeCodeField As String

    ''' <summary>
    ''' Null leaves out the ComplementaryInformation element.
    ''' </summary>
    Private complementaryInformationField As LSDComplementaryInformationType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property TransportModeCode() As String
        Get
            Return Me.transportModeCodeField
        End Get
        Set
            Me.transportModeCodeField = value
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
End Class

''' <summary>
''' Same language-attribute-plus-text shape; used for ComplementaryInformation in TransportModeType
''' and TransportDetailsType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class LSDComplementaryInformationType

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
''' Header data of the message: sequence number, update date-time, destination type, journey time
''' and transport arrangement.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class HeaderEaadType

    ''' <summary>
    ''' Kept as a token string, so leading zeros survive and no numeric range applies.
    ''' </summary>
    Private sequenceNumberField As String

    ''' <summary>
    ''' No DataType is given, so this maps to a full date-time and keeps the time of day, unlike the
    ''' date-only fields of EaadType. It has no Specified flag, so a value never assigned is still
    ''' written as Date.MinValue.
    ''' </summary>
    Private dateOfUpdateValidationField As Date

    Private destinationTypeCodeField As DestinationTypeCode

    ''' <summary>
    ''' Kept as free token text; nothing here parses it into a duration.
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
''' Wraps one number so that EaadType can list several, each as an ImportSad element with a single
''' ImportSadNumber child.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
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
''' Core message data: references, invoice, dispatch date and time, origin type, upstream reference
''' and any import documents.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class EaadType

    Private localReferenceNumberField As String

    Private invoiceNumberField As String

    ''' <summary>
    ''' InvoiceDate is optional: it is written only when InvoiceDateSpecified is True, and DataType
    ''' date writes only the calendar date, dropping any time of day in the value.
    ''' </summary>
    Private invoiceDateField As Date

    Private invoiceDateFieldSpecified As Boolean

    Private originTypeCodeField As OriginTypeCode

    ''' <summary>
    ''' DateOfDispatch has no Specified flag, so it is always written; a value never assigned goes
    ''' out as the date part of Date.MinValue.
    ''' </summary>
    Private dateOfDispatchField As Date

    ''' <summary>
    ''' TimeOfDispatch is written only when TimeOfDispatchSpecified is True, and DataType time
    ''' writes only the time of day, so the date part of this value plays no role in the output.
    ''' </summary>
    Private timeOfDispatchField As Date

    Private timeOfDispatchFieldSpecified As Boolean

    ''' <summary>
    ''' A token string with no Specified flag; null leaves the element out.
    ''' </summary>
    Private upstreamArcField As String

    ''' <summary>
    ''' Maps to repeated ImportSad elements with no wrapper; a null array writes none.
    ''' </summary>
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
    ''' The date DataType pairs with a Date member; on reading, the time of day comes back as
    ''' midnight.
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
    ''' The time DataType needs a Date member even though only its time part is written.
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TimeOfDispatchSpecified() As Boolean
        Get
            Return Me.timeOfDispatchFieldSpecified
        End Get
        Set
            Me.timeOfDispatchFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property UpstreamArc() As String
        Get
            Return Me.upstreamArcField
        End Get
        Set
            Me.upstreamArcField = value
        End Set
    End Property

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
''' Same language-attribute-plus-text shape; used for DocumentCertificateType.ReferenceOfDocument.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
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
''' Same language-attribute-plus-text shape; used for DocumentCertificateType.DocumentDescription.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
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
''' Pairs a language-tagged description of a document with its language-tagged reference; each
''' element is left out when its object is null.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class DocumentCertificateType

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
''' One transport unit: unit code, identity text, seal data and extra text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801RcV32Sal.xsd")>  _
Public Class TransportDetailsType

    Private transportUnitCodeField As String

    Private identityOfTransportUnitsField As String

    ''' <summary>
    ''' Plain token text; SealInformation below carries the same sort of data with a language tag,
    ''' the same split as in PackageType.
    ''' </summary>
    Private commercialSealIdentificationField As String

    Private complementaryInformationField As LSDComplementaryInformationType

    ''' <summary>
    ''' Null leaves out the SealInformation element; it is independent of
    ''' CommercialSealIdentification.
    ''' </summary>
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
